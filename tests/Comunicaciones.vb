Imports System.IO
Imports System.IO.Compression
Imports System.Net.Sockets
Imports System.Xml.Serialization
Imports MySql.Data.MySqlClient
Imports ProcesosClienteTaltatecSocios
Imports ProcesosClienteTaltatecSocios.DatosBusqueda

''' <summary>
''' The communications jobs (frmSelecEntidades, frmComunicacionesDeRecibos) on socios.sql, recibos.sql and
''' comunicaciones.sql, with the service on this machine and the mail accounts pointed at an SMTP sink;
''' then the rules they rest on: the SQL of each search condition, how the lines combine, the permissions.
''' </summary>
Public Class Comunicaciones
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own host
    ''' window, dialog answerer and SMTP sink, and Dispose tears them down afterwards.
    ''' </summary>
    Private ReadOnly a As New Anfitrion
    Private ReadOnly d As New Dialogos
    ''' <summary>
    ''' The sink listens on the test port plus 6000. For example, 3308 gives 9308, the same number
    ''' the constructor writes into cuentascorreo, so the screens' mail reaches this sink.
    ''' </summary>
    Private ReadOnly Buzon As New BuzonSmtp(CInt(Puerto) + 6000)

    ''' <summary>
    ''' The data scripts run first and the port update last, so any mail account rows the scripts
    ''' insert also get the sink's port. The service starts only after that.
    ''' </summary>
    Public Sub New()
        CargaDatosRecibos()
        Using cn = Conexion()
            ' MySqlScript runs the whole file, with its several statements, on top of the data
            ' already loaded.
            Call New MySqlScript(cn, File.ReadAllText(Path.Combine(Raiz, "tests", "datos", "comunicaciones.sql"))).Execute()
        End Using
        Ejecuta("update cuentascorreo set Puerto=" & (CInt(Puerto) + 6000))
        ' Arranca registers the remoting channel and service only once per process, through its
        ' Arrancado flag, but it sets the dcfg server, port and service name on every call.
        Servicio.Arranca()
    End Sub

    ''' <summary>The windows close without their questions (their state goes back to "S/I").</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The state is set before closing because a child whose state is not "S/I" may ask about
        ' unsaved changes and block the close. Each child is late-bound through Object to reach
        ' clCab.
        For Each v As Object In a.MdiChildren
            v.clCab.Estado = "S/I"
        Next
        ' Stopping the sink's listener makes its pending accept throw a SocketException, which
        ' ends its background thread.
        a.Close()
        a.Dispose()
        Buzon.Dispose()
    End Sub

    ''' <summary>Adds a condition line: Y/O and the condition chosen in their lists, then the panel that the Valor
    ''' drop-down shows, filled by Rellena, accepted.</summary>
    Private Sub Linea(Of T As UserControl)(ByVal f As frmSelecEntidades, ByVal YOOE As String, ByVal Condicion As String, ByVal Rellena As Action(Of T))
        ' Insert adds an empty condition line and makes it the current row. Every later Celda call
        ' works on that row through CurrentRow.
        Dim g = f.TsrejParametros
        PulsaEnRejilla(g, Keys.Insert)
        ' Each array holds the grid column, the lookup list's column and the value to choose in
        ' it.
        For Each c In {({"YOOE", "Descripcion", YOOE}), ({"Condicion", "descripcion", Condicion})}
            Celda(g, g.CurrentRow.Index, c(0))
            g.BeginEdit(True)
            ' BeginEdit opens the lookup list. Espera lets it show before Elige looks for the last
            ' visible open form that has a TDRejilla.
            Anfitrion.Espera()
            a.Elige(c(1), c(2))
        Next
        Celda(g, g.CurrentRow.Index, "Valor")
        g.BeginEdit(True)
        Anfitrion.Espera()
        ' Single fails the test if the Valor drop-down opened no value window, or opened more than
        ' one.
        Dim v = Application.OpenForms.OfType(Of frmVDDValoresBusqueda).Single
        ' The panel is found by its control name "UC" and is handed to Rellena as T through late
        ' binding.
        Rellena(v.Controls("UC"))
        ' Aceptar runs under the answerer, so any message box it raises goes to a queued handler
        ' or is closed instead of blocking the test.
        d.Ejecuta(Sub() v.btAceptar.PerformClick())
    End Sub

    ''' <summary>Clicks a button of the screen, bringing its tab forward.</summary>
    Private Shared Sub Pulsa(ByVal b As Button)
        ' Button.PerformClick does nothing when the button cannot be selected, so the tab pages
        ' holding it are brought forward first.
        Muestra(b)
        b.PerformClick()
    End Sub

    ''' <summary>The entities the search found, in the grid's order.</summary>
    Private Shared Function Halladas(ByVal f As frmSelecEntidades) As String
        ' Reading the DataView rather than its table means the codes follow any filter the search
        ' box has set; the check after tbBusqueda relies on this.
        Return String.Join(",", CType(f.tdEntidades.DataSource, DataView).Cast(Of DataRowView).Select(Function(r) r("CodigoEntidad")))
    End Function

    ''' <summary>The text of a document the screen wrote since Desde: a PDF through pdftotext, an ODT or DOCX as its XML.</summary>
    Private Shared Function Documento(ByVal Extension As String, ByVal Desde As Date) As String
        Dim Fichero = FicheroTemporal(Extension, Desde)
        If Extension = "pdf" Then
            ' The "-" argument makes pdftotext write the text to standard output, which is read
            ' whole. This needs pdftotext on the PATH.
            Using p = Process.Start(New ProcessStartInfo("pdftotext", """" & Fichero & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Return p.StandardOutput.ReadToEnd
            End Using
        End If
        ' ODT and DOCX files are zip archives. Their body text lives in content.xml and
        ' word/document.xml respectively.
        Using z = ZipFile.OpenRead(Fichero), r As New StreamReader(z.GetEntry(If(Extension = "odt", "content.xml", "word/document.xml")).Open)
            ' Stripping the tags joins text split over runs: "<w:t>nº</w:t><w:t> 000001</w:t>"
            ' becomes "nº 000001", which the regular expressions can then match.
            Return Text.RegularExpressions.Regex.Replace(r.ReadToEnd, "<[^>]+>", "")
        End Using
    End Function

    <Fact>
    Public Sub SelecEntidades_GuardaLaBusquedaLaEjecutaYComunicaALasMarcadas()
        ' Typing an empty search number starts a new search. Saving it with F1 gives it number
        ' 0000001, which the first assert checks.
        Dim f = a.Abre(Of frmSelecEntidades)()
        a.Escribe("NumeroBusqueda", "")
        a.Escribe("Descripcion", "FRUTALES EN SEVILLA")
        f.cbIncluirSocios.Checked = True
        f.cbIncluirBajas.Checked = True
        Muestra(f.tsrejCamposEntidades)
        For Each Campo In {"CodigoEntidad", "RazonSocial"}
            Marca(a, f.tsrejCamposEntidades, "CodigoCampo", Campo, "Seleccionar")
        Next
        Linea(Of ucFINCAS)(f, "Y", "FINCAS", Sub(uc)
                                                 uc.cgHFruReg.Checked = True
                                                 uc.tsddOperFruReg.SelectedItem = ">"
                                                 Pon(uc.HasFruReg, 4)
                                             End Sub)
        Linea(Of ucDOMICILIOS)(f, "Y", "DOMICILIOS", Sub(uc)
                                                         uc.rbProvincia.Checked = True
                                                         uc.tsddProvincia.OpenDropDown()
                                                         a.Elige("Nombre", "SEVILLA")
                                                     End Sub)
        Linea(Of ucBAJA)(f, "O", "BAJAS", Sub(uc)
                                              Pon(uc.FechaInicial, #1/1/2025#)
                                              uc.cbFiltrarCausa.Checked = True
                                              uc.tsddCausa.OpenDropDown()
                                              a.Elige("Descripcion", "VOLUNTARIA")
                                          End Sub)
        ' F1 saves the search and its three lines. The answerer closes any message box the save
        ' shows.
        d.Ejecuta(Sub() Anfitrion.Pulsa(Keys.F1))
        Assert.Equal("0000001|FRUTALES EN SEVILLA|1|1", Valor("select concat(NumeroBusqueda, '|', Descripcion, '|', IncluirSocios, '|', IncluirBajas) from busquedas"))
        ' Only the BAJAS panel's start date was set, so its stored description ends at today's
        ' date.
        Assert.Equal("Y:FINCAS:Fincas, Frutal regadío > 4|Y:DOMICILIOS:Domicilio en provincia SEVILLA|O:BAJAS:Bajas desde 01/01/2025 hasta " & Today.ToString("dd/MM/yyyy") & " por VOLUNTARIA",
                     Valor("select group_concat(concat(YOOE, ':', Condicion, ':', Valor) order by idparametrobusqueda separator '|') from parametrosbusqueda where NumeroBusqueda='0000001'"))

        ' Reopened on another screen, run, filtered; the former member unticked.
        f = a.Abre(Of frmSelecEntidades)()
        ' Typing the saved number on a fresh screen loads its three condition lines from
        ' parametrosbusqueda.
        a.Escribe("NumeroBusqueda", "0000001")
        Assert.Equal(3, f.TsrejParametros.Rows.Count)
        d.Ejecuta(Sub() Pulsa(f.btBuscar))
        ' E-000003 is found only through the OR'd BAJAS line, because IncluirBajas was ticked.
        Assert.Equal("E-000001,E-000002,E-000003", Halladas(f))
        Anfitrion.Espera()
        ' Enfocado walks the open forms from the last one, so this checks that no leftover window
        ' kept the focus after the search.
        Assert.Same(f, Anfitrion.Enfocado().FindForm)
        f.tbBusqueda.Text = "PEREZ"
        Assert.Equal("E-000002", Halladas(f))
        f.tbBusqueda.Text = ""
        ' Marca toggles the Seleccionar mark, so E-000003, ticked after the search, becomes
        ' unticked and is left out of the sends below.
        Marca(a, f.tdEntidades, "CodigoEntidad", "E-000003", "Seleccionar")

        ' E-mails with an attachment, and the letter of the entity without an address, as PDF.
        Dim Circular = Path.Combine(Path.GetTempPath, "circular.txt")
        File.WriteAllText(Circular, "texto de la circular")
        PulsaEnRejilla(f.tsrejArchivosAdjuntos, Keys.Insert)
        ' Clicking the row's "Adjuntar archivo" button opens a file dialog. The queued handler
        ' types the circular's path into it and accepts.
        d.Luego(Sub(v) Dialogos.Fichero(v, Circular)).Ejecuta(Sub() PulsaBotonDeRejilla(f.tsrejArchivosAdjuntos, 0, "Adjuntar archivo"))
        ' The lookups for account, subject and templates run under the answerer because choosing a
        ' value can raise a message box.
        d.Ejecuta(Sub()
                      Pon(a.Campo("N-E:CuentaRemitente"), "PRUEBAS")
                      Pon(a.Campo("N-E:Asunto"), "ASAMBLEA")
                      Pon(a.Campo("N-E:ModeloCE"), "CARTA A SOCIOS (ODT)")
                      Pon(a.Campo("N-E:ModeloGC"), "CARTA DE RECIBOS PENDIENTES (WORD)")
                      Pon(a.Campo("N-E:ModeloI"), "FICHAS DE SOCIOS")
                  End Sub)
        f.tbCuerpo.Text = "Se convoca la asamblea."
        f.tbSMS.Text = "ASAMBLEA EL LUNES"
        f.cbGenerarCartaNoEmail.Checked = True
        f.cbEnviarCartasFormatoPDF.Checked = True
        ' The mark is taken before the send, so Documento only picks up files written by this
        ' action.
        Dim Desde = Now.AddSeconds(-1)
        d.Ejecuta(Sub() Pulsa(f.btCorreosElectronicos))
        ' Single asserts exactly one e-mail: only one ticked entity has an address. The other gets
        ' the PDF letter because cbGenerarCartaNoEmail is ticked.
        Assert.Matches("(?s)To: juan@example.com.*Subject: ASAMBLEA.*Se convoca la asamblea\..*filename=circular.txt", Buzon.Mensajes.Single)
        Assert.Contains(Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("texto de la circular")), Buzon.Mensajes.Single)
        Dim Carta = Documento("pdf", Desde)
        Assert.Contains("Estimado socio nº 000002", Carta)
        Assert.DoesNotContain("000001", Carta)

        ' Letters and report of both, as the templates' documents.
        Desde = Now.AddSeconds(-1)
        d.Ejecuta(Sub() Pulsa(f.btEnvioCartas))
        ' The letters come out in a single document, in entity order, each with that entity's
        ' count of pending receipts.
        Assert.Matches("(?s)nº 000001.*tiene 1 recibos pendientes.*nº 000002.*tiene 2 recibos pendientes", Documento("docx", Desde))
        d.Ejecuta(Sub() Pulsa(f.btGenerarInforme))
        Assert.Matches("(?s)Ficha de E-000001.*Hectáreas: 12.*Ficha de E-000002.*Hectáreas: 5.*pendientes: 2 \(80 euros\)", Documento("odt", Desde))

        ' Unticked, E-000002 gets no SMS and is left out of the workbook, with its receipts, their movements and its farm,
        ' also when the entity's code is not among the fields exported.
        Marca(a, f.tdEntidades, "CodigoEntidad", "E-000002", "Seleccionar")
        ' Only E-000001 is still ticked, so mensajesamoviles must hold just its one row.
        d.Ejecuta(Sub() Pulsa(f.btEnviarSMS))
        Assert.Equal("E-000001|600111222|600000000|ASAMBLEA EL LUNES", Valor("select group_concat(concat(CodigoEntidad, '|', Destinatario, '|', Remitente, '|', Asunto)) from mensajesamoviles"))
        Muestra(f.tsrejCamposEntidades)
        ' CodigoEntidad is unticked among the exported fields; the export must still restrict the
        ' receipts and farms to ticked entities.
        Marca(a, f.tsrejCamposEntidades, "CodigoCampo", "CodigoEntidad", "Seleccionar")
        Muestra(f.tsrejCamposRecibos)
        For Each Campo In {"Importe", "Movimientos"}
            Marca(a, f.tsrejCamposRecibos, "CodigoCampo", Campo, "Seleccionar")
        Next
        Muestra(f.tsrejCamposFincas)
        Marca(a, f.tsrejCamposFincas, "CodigoCampo", "NombreFinca", "Seleccionar")
        Desde = Now.AddSeconds(-1)
        d.Ejecuta(Sub() Pulsa(f.btExportar))
        Using Libro As New ClosedXML.Excel.XLWorkbook(FicheroTemporal("xlsx", Desde))
            Dim Hoja = Libro.Worksheet("entidades")
            Assert.Equal({"RazonSocial", "GARCIA LOPEZ JUAN"}, Hoja.CellsUsed.Select(Function(c) c.GetString))
            Assert.Equal({"Importe", "48"}, Libro.Worksheet("recibos").CellsUsed.Select(Function(c) c.GetString))
            ' Column 2 of the movements sheet, after its header, must hold only the remaining
            ' entity's receipt code, whatever number of movement rows it has.
            Assert.Equal({"CU26-000001"}, Libro.Worksheet("MovimientosRecibos").Column(2).CellsUsed.Skip(1).Select(Function(c) c.GetString).Distinct)
            Assert.Equal({"NombreFinca", "EL OLIVAR"}, Libro.Worksheet("fincas").CellsUsed.Select(Function(c) c.GetString))
        End Using
    End Sub

    <Fact>
    Public Sub ComunicacionesDeRecibos_CartasEnUnPdfYCorreosConElRecibo()
        ' E-000001 and E-000002 owe two periods.
        Ejecuta("insert into recibos (CodigoRecibo, CodigoEntidad, RazonSocial, Concepto, FechaEmision, Periodo, Importe) values " &
                "('CU25-000007', 'E-000001', 'GARCIA LOPEZ JUAN', 'CUOTA 2025', '2026-01-10', 2025, 40), ('CU25-000008', 'E-000002', 'PEREZ RUIZ ANA', 'CUOTA 2025', '2026-01-10', 2025, 40)")
        Dim f = a.Abre(Of frmComunicacionesDeRecibos)()
        d.Ejecuta(Sub()
                      Pon(a.Campo("N-E:Modelo"), "AVISO DE RECIBO PENDIENTE")
                      Pon(a.Campo("N-E:FechaInicial"), #1/1/2026#)
                      Pon(a.Campo("N-E:FechaFinal"), #12/31/2026#)
                      Pon(a.Campo("N-E:Fecha"), #4/20/2026#)
                      ' With this option the single payment method chosen in the next field limits
                      ' the receipts.
                      f.rbForpagSeleccionado.Checked = True
                      Pon(a.Campo("N-E:FormaPago"), "DOMICILIACION BANCARIA")
                      Pon(a.Campo("N-E:Minimo"), 2)
                      Pon(a.Campo("N-E:FiltroAdicional"), "recibos.Importe >= 30")
                  End Sub)
        f.Asunto.Text = "RECIBO PENDIENTE"
        ' Selection fills TDRejilla. Each receipt is flagged for e-mail or ordinary mail, going by
        ' the entity it belongs to.
        d.Ejecuta(Sub() a.PulsaBoton("tlbSeleccionarRecibos"))
        Assert.Equal({"CU25-000007|True|False", "CU25-000008|False|True", "CU26-000001|True|False", "CU26-000002|False|True"},
                     Filas(f.TDRejilla).Select(Function(r) String.Join("|", r("CodigoRecibo"), r("ComPorEmail"), r("ComPorCorreoOrdinario"))))
        ' A % in the search box is only a character.
        f.tbBusqueda.Text = "A%B"
        ' If % were taken as a LIKE wildcard, "A%B" could match names; as a plain character it
        ' matches no receipt.
        Assert.Equal(0, CType(f.TDRejilla.DataSource, DataView).Count)
        f.tbBusqueda.Text = ""
        ' Unticking e-mail leaves CU25-000007 with neither way of sending, which the F1 step later
        ' warns about and drops.
        Marca(a, f.TDRejilla, "CodigoRecibo", "CU25-000007", "ComPorEmail")
        Dim Desde = Now.AddSeconds(-1)
        d.Ejecuta(Sub() a.PulsaBoton("tlbExportarAExcel"))
        Using Libro As New ClosedXML.Excel.XLWorkbook(FicheroTemporal("xlsx", Desde))
            ' Five used rows: a header and the four receipts, the unticked one included.
            Assert.Equal(5, Libro.Worksheets.First.RowsUsed.Count)
        End Using
        Dim Lista = Path.Combine(Path.GetTempPath, "cartas-de-recibos.pdf")
        ' The file is deleted first so the next assert can only pass on a file written by this
        ' click; File.Delete does not throw when the file is missing.
        File.Delete(Lista)
        d.Luego(Sub(v) Dialogos.Fichero(v, Lista)).Ejecuta(Sub() a.PulsaBoton("TlbCrearPdf"))
        Assert.StartsWith("%PDF", File.ReadAllText(Lista))
        ' F1 after the file dialog: the screen has the keys again. The receipt left without a way is dropped.
        Desde = Now.AddSeconds(-1)
        ' Clearing Vistos makes index 0 the first window F1 opens.
        d.Vistos.Clear()
        ' The queued handler answers the first modal window with "Yes". Any later window is simply
        ' closed.
        d.Luego(Sub(v) Dialogos.Pulsa(v, "Yes")).Ejecuta(Sub() Anfitrion.Pulsa(Keys.F1))
        Assert.Contains("ni email ni carta", d.Vistos(0))
        Dim Cartas = Documento("pdf", Desde)
        Assert.Matches("(?s)PEREZ RUIZ ANA.*recibo CU25-000008 \(CUOTA 2025\).*PEREZ RUIZ ANA.*recibo CU26-000002 \(CUOTA 2026\)", Cartas)
        ' The letters hold only the receipts going by ordinary mail: CU26-000001 went by e-mail
        ' and CU25-000007 was dropped.
        Assert.DoesNotMatch("CU26-000001|CU25-000007", Cartas)
        Assert.Matches("(?s)To: juan@example.com.*Subject: RECIBO PENDIENTE.*filename=""Recibo CU26-000001.pdf""", Buzon.Mensajes.Single)
        ' Each sent receipt gets a MOVREC.CRC movement noting how it went, and its last economic
        ' movement date becomes the date typed into N-E:Fecha.
        Assert.Equal("CU25-000008|CARTA|2026-04-20,CU26-000001|EMAIL: juan@example.com|2026-04-20,CU26-000002|CARTA|2026-04-20",
                     Valor("select group_concat(concat(m.CodigoRecibo, '|', m.Detalles, '|', date(r.FechaUltimoMovimientoEconomico)) order by m.CodigoRecibo) from movimientosrecibos m " &
                           "join enumeraciones e on e.idenumeracion=m.idTipoMovimiento join recibos r on r.CodigoRecibo=m.CodigoRecibo where e.Codigo='MOVREC.CRC'"))
    End Sub

    ''' <summary>A condition's value as Aceptar stores it in xmlObjeto.</summary>
    Private Shared Function Xml(ByVal Dato As Object) As String
        Dim x As New StringWriter
        ' XmlSerializer is built for the runtime type, so each DatosBusqueda class serializes with
        ' its own root element.
        Call New XmlSerializer(Dato.GetType).Serialize(x, Dato)
        Return x.ToString
    End Function

    ''' <summary>The entities (codes in order) that the SQL of a condition line, as the search asks Condiciones for it, finds.</summary>
    Private Shared Function Cumplen(ByVal Condicion As String, ByVal Dato As Object) As String
        ' The table has only the two columns the condition methods read from a parameters row.
        Dim t As New DataTable
        t.Columns.Add("Condicion")
        t.Columns.Add("xmlObjeto")
        Dim r As New DataTable
        Using cn = Conexion()
            ' The method name comes from the condition without spaces, e.g. "FECHA ALTA" gives
            ' MYSQL_FECHAALTA. It gets the row returned by Rows.Add, and the string it returns is
            ' the query the adapter fills r from.
            Call New MySqlDataAdapter(GetType(Condiciones).GetMethod("MYSQL_" & Condicion.Replace(" ", "")).Invoke(New Condiciones, {t.Rows.Add(Condicion, Xml(Dato))}), cn).Fill(r)
        End Using
        ' The codes are sorted, so the SQL's row order does not matter. No rows gives "".
        Return String.Join(",", r.Rows.Cast(Of DataRow).Select(Function(f) f("CodigoEntidad").ToString).OrderBy(Function(c) c))
    End Function

    <Fact>
    Public Sub Condiciones_LaConsultaDeCadaCondicion()
        ' Ids are looked up by code, so the test does not depend on the auto-increment values the
        ' scripts produced.
        Dim Id = Function(Codigo As String) CInt(Valor("select idenumeracion from enumeraciones where Codigo='" & Codigo & "'"))
        Assert.Equal("E-000003", Cumplen("BAJAS", New Bajas With {.Inicial = #12/1/2025#, .idCausa = Id("CAUBAJ.VOLUNTARIA")}))
        ' With no start date, a cause no leaver has must find nobody.
        Assert.Equal("", Cumplen("BAJAS", New Bajas With {.idCausa = Id("CAUBAJ.IMPAGO")}))
        Assert.Equal("E-000001,E-000002", Cumplen("FECHA ALTA", New Fechas With {.Inicial = #1/1/2020#, .Final = #12/31/2021#}))
        Assert.Equal("E-000002", Cumplen("DOMICILIOS", New Domicilios With {.Seleccion = "COMARCA", .CodigoComarca = "4101", .OpComarca = "<>"}))
        ' The total of a member's farms (24 Has) or of each farm (20 and 4).
        Assert.Equal("E-000005", Cumplen("FINCAS", New Fincas With {.FiltrarPorSumatorios = True, .TotalFinca = True, .OpTotalFinca = ">", .HasTotalFinca = 22}))
        Assert.Equal("", Cumplen("FINCAS", New Fincas With {.TotalFinca = True, .OpTotalFinca = ">", .HasTotalFinca = 22}))
        ' SINFINCAS finds the entities that have no farm rows.
        Assert.Equal("E-000003,E-000004,E-000006", Cumplen("FINCAS", New Fincas With {.Seleccion = "SINFINCAS"}))
        Assert.Equal("E-000002,E-000003", Cumplen("RECIBOS", New DatosBusqueda.Recibos With {.FiltrarPorFechaPago = True, .FiltrarPorFechaUltimoMovimiento = True,
            .FiltrarPorUltimoMovimientoEconomico = True, .idTipoUltimoMovimiento = Id("MOVREC.DEVBAN")}))
        Assert.Equal("E-000001", Cumplen("FORMA RECEPCION", New FormasRecepcion With {.SMS = True}))
        Assert.Equal("E-000002", Cumplen("TIPOS INFORMACION", New TiposInformacion With {.idTiposInformaciones = Id("TIPIAR.CIRCULARES").ToString}))
        Assert.Equal("E-000001", Cumplen("MIEMBROS DE", New Miembrosde With {.CodigoEntidadesPadre = "E-000004"}))
        Assert.Equal("E-000002", Cumplen("ORGANOS DIRECTIVOS", New OrganosDirectivos With {.idOrganos = "1", .Seleccion = "MUNICIPIO", .CodigoMunicipio = "41024", .OpMunicipio = "="}))
        Assert.Equal("E-000004,E-000006", Cumplen("EXPRESION LIBRE", New ExpresionLibre With {.Expresion = "entidades.NumeroSocio in ('000004', '000006')"}))
    End Sub

    <Fact>
    Public Sub Busqueda_CombinaLasLineasConYONoYParentesis()
        ' Members (not leavers) with more than 4 Has of fruit trees, and NOT (in CARMONA OR members of SAT LOS LLANOS).
        Ejecuta("insert into busquedas (NumeroBusqueda, Descripcion, IncluirSocios) values ('0000002', 'COMBINADA', 1)")
        ' Each array holds YOOE, NO, AbrirParentesis, Condicion, the value object and
        ' CerrarParentesis, bound in that order to @0 to @5.
        For Each l In {({"Y", 0, 0, "FINCAS", New Fincas With {.FruReg = True, .OpFruReg = ">", .HasFruReg = 4}, 0}),
                       ({"Y", 1, 1, "DOMICILIOS", New Domicilios With {.Seleccion = "MUNICIPIO", .CodigoMunicipio = "41024", .OpMunicipio = "="}, 0}),
                       ({"O", 0, 0, "MIEMBROS DE", New Miembrosde With {.CodigoEntidadesPadre = "E-000004"}, 1})}
            Using cn = Conexion()
                ' @3 fills both Condicion and Valor. Valor is only display text here, while the
                ' search uses xmlObjeto.
                Dim c As New MySqlCommand("insert into parametrosbusqueda (NumeroBusqueda, YOOE, `NO`, AbrirParentesis, Condicion, Valor, xmlObjeto, CerrarParentesis) values ('0000002', @0, @1, @2, @3, @3, @4, @5)", cn)
                For i = 0 To 5
                    ' Index 4 is the condition object, which is stored as its XML the way Aceptar
                    ' stores it.
                    c.Parameters.AddWithValue("@" & i, If(i = 4, Xml(l(i)), l(i)))
                Next
                c.ExecuteNonQuery()
            End Using
        Next
        Dim f = a.Abre(Of frmSelecEntidades)()
        a.Escribe("NumeroBusqueda", "0000002")
        d.Ejecuta(Sub() Pulsa(f.btBuscar))
        ' The result is FINCAS and not (CARMONA or members of E-000004). Only E-000005 has the
        ' fruit-tree hectares outside both.
        Assert.Equal("E-000005", Halladas(f))
        ' Without the parentheses NOT takes only the next line, and OR the whole rest.
        Ejecuta("update parametrosbusqueda set AbrirParentesis=0, CerrarParentesis=0")
        f = a.Abre(Of frmSelecEntidades)()
        a.Escribe("NumeroBusqueda", "0000002")
        d.Ejecuta(Sub() Pulsa(f.btBuscar))
        ' The result is (FINCAS and not CARMONA) or members of E-000004, which adds E-000001
        ' through the OR.
        Assert.Equal("E-000001,E-000005", Halladas(f))
        ' Neither search may show a message box, for example an error from malformed SQL.
        Assert.Empty(d.Vistos)
    End Sub

    <Fact>
    Public Sub Permisos_CadaEnvioConElSuyo()
        ' Removing just these two permissions checks that each send button follows its own
        ' permission.
        Ejecuta("delete from autorizaciones where CodigoPermiso in ('VAR.ENVIAREMAIL', 'VAR.EXPORTAREXCEL')")
        Dim f = a.Abre(Of frmSelecEntidades)()
        a.Escribe("NumeroBusqueda", "")
        f.cbIncluirSocios.Checked = True
        d.Ejecuta(Sub() Pulsa(f.btBuscar))
        ' Only IncluirSocios is ticked, so the leaver E-000003 is absent.
        Assert.Equal("E-000001,E-000002,E-000004,E-000005,E-000006", Halladas(f))
        ' Only the e-mail and export buttons lose their permission. Letters, report and SMS stay
        ' enabled.
        Assert.Equal({False, True, True, True, False}, {f.btCorreosElectronicos, f.btEnvioCartas, f.btGenerarInforme, f.btEnviarSMS, f.btExportar}.Select(Function(b) b.Enabled))
    End Sub

End Class

''' <summary>
''' An SMTP server on this machine in place of the mail accounts' server: it takes every message sent
''' to it and keeps its text as sent (headers and body, attachments in base64).
''' </summary>
Public Class BuzonSmtp
    Implements IDisposable
    ''' <summary>
    ''' The listener thread adds to the list under its lock. The tests read it after the send has
    ''' returned.
    ''' </summary>
    Public ReadOnly Mensajes As New List(Of String)
    Private ReadOnly Escucha As TcpListener

    Public Sub New(ByVal Puerto As Integer)
        ' Binding to loopback keeps the sink reachable only from this machine.
        Escucha = New TcpListener(Net.IPAddress.Loopback, Puerto)
        Escucha.Start()
        ' The thread is a background thread, so a blocked accept never keeps the test process
        ' alive.
        Call New Threading.Thread(AddressOf Atiende) With {.IsBackground = True}.Start()
    End Sub

    ''' <summary>
    ''' Clients are served one at a time. Every command is answered "250 OK", and DATA first gets
    ''' 354, then collects lines up to the lone dot as one message.
    ''' </summary>
    Private Sub Atiende()
        Try
            Do
                Using c = Escucha.AcceptTcpClient, r As New StreamReader(c.GetStream), w As New StreamWriter(c.GetStream) With {.AutoFlush = True, .NewLine = vbCrLf}
                    w.WriteLine("220 pruebas")
                    Dim Linea = r.ReadLine
                    ' QUIT, or a closed connection (ReadLine returning Nothing), ends the session,
                    ' and the outer loop waits for the next client.
                    Do While Linea IsNot Nothing AndAlso Not Linea.StartsWith("QUIT")
                        If Linea.StartsWith("DATA") Then
                            w.WriteLine("354 Termine con una línea con un punto")
                            Dim Texto As New Text.StringBuilder
                            Linea = r.ReadLine
                            Do While Linea <> "."
                                Texto.AppendLine(Linea)
                                Linea = r.ReadLine
                            Loop
                            SyncLock Mensajes
                                Mensajes.Add(Texto.ToString)
                            End SyncLock
                        End If
                        ' After DATA, this 250 acknowledges the message ended by the dot;
                        ' otherwise it acknowledges the command just read.
                        w.WriteLine("250 OK")
                        Linea = r.ReadLine
                    Loop
                    w.WriteLine("221 Adios")
                End Using
            Loop
        Catch ex As SocketException
            ' The listener stopped.
        End Try
    End Sub

    ''' <summary>
    ''' Stopping the listener makes AcceptTcpClient throw a SocketException. The Catch in Atiende
    ''' takes it, and the thread ends.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Escucha.Stop()
    End Sub
End Class
