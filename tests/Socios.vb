Imports ProcesosClienteTaltatecSocios

''' <summary>frmSocios as the host opens it: find, create, edit and save members, their lines and its toolbar.</summary>
Public Class Socios
    Implements IDisposable

    ''' <summary>
    ''' Owns frmSocios and every window opened from it as MDI children, which Dispose walks.
    ''' </summary>
    Private ReadOnly Padre As Anfitrion
    Private ReadOnly d As New Dialogos
    Private f As frmSocios

    Public Sub New()
        ReiniciaBaseDatos()
        Padre = New Anfitrion
        ' Opening runs through d.Ejecuta so any message shown while the form opens is recorded in
        ' d.Vistos.
        d.Ejecuta(Sub() f = Padre.Abre(Of frmSocios)())
    End Sub

    ''' <summary>The windows close without their questions (their state goes back to "S/I").</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Each child is typed as Object, so clCab is reached late-bound; this works for every
        ' child form class opened here (frmSocios, frmOrganosDirectivos, frmRecibos).
        For Each v As Object In Padre.MdiChildren
            v.clCab.Estado = "S/I"
        Next
        Padre.Close()
        Padre.Dispose()
    End Sub

    Private Function Campo(ByVal Nombre As String) As Control
        Return Padre.Campo(Nombre)
    End Function

    <Fact>
    Public Sub BuscaPorNumeroDeSocioOCodigoDeEntidad()
        ' Loading member 000002 shows an alert about its returned or unpaid receipts, which is why
        ' it runs through d.Ejecuta.
        d.Ejecuta(Sub() Pon(Campo("NumeroSocio"), "000002"))
        Assert.Equal("EXISTE", f.clCab.Estado)
        Assert.Equal("E-000002", Campo("CodigoEntidad").Text)
        Assert.Equal("PEREZ RUIZ ANA", Campo("RazonSocial").Text)
        Assert.Contains(d.Vistos, Function(t) t.Contains("recibos devueltos o no pagados"))
        ' F6 clears the form; typing the entity code then loads the other seeded member by that
        ' key, filling NumeroSocio from it.
        d.Ejecuta(Sub() Anfitrion.Pulsa(Keys.F6))
        Padre.Escribe("CodigoEntidad", "E-000001")
        Assert.Equal("000001", Campo("NumeroSocio").Text)
        Assert.Equal("GARCIA LOPEZ JUAN", Campo("RazonSocial").Text)
    End Sub

    <Fact>
    Public Sub BuscaConF2EnLaListaDeEntidades()
        ' The handler is queued before F2 so it can act on the search window F2 opens: it types
        ' the search text and presses Enter to take the match.
        d.Luego(Sub(v)
                    v.Controls.Find("tbBusqueda", True)(0).Text = "SANCHEZ"
                    Anfitrion.Pulsa(Keys.Enter)
                End Sub)
        d.Ejecuta(Sub() Anfitrion.Pulsa(Keys.F2))
        Assert.Equal("EXISTE", f.clCab.Estado)
        Assert.Equal("000003", Campo("NumeroSocio").Text)
        ' Member 000003 is on leave, so loading it shows the leave alert with its cause.
        Assert.Contains(d.Vistos, Function(t) t.Contains("dado de baja por VOLUNTARIA"))
    End Sub

    <Fact>
    Public Sub NuevoSocio_NumerosDeLosContadoresYValoresIniciales()
        ' Emptying CodigoEntidad starts a new member: the next code is filled at once and the
        ' payment form and instalment fields get their defaults.
        d.Ejecuta(Sub() Pon(Campo("CodigoEntidad"), ""))
        Assert.Equal("NUEVO", f.clCab.Estado)
        Assert.Equal("E-000004", Campo("CodigoEntidad").Text)
        Assert.Equal("DOMICILIACION BANCARIA", Campo("N-E:FormaPago").Text)
        Assert.Equal("ANUAL", Campo("N-E:FraccionamientoPago").Text)
        d.Ejecuta(Sub()
                      Pon(Campo("N-E:TipoSocio"), "INDIVIDUAL")
                      Pon(Campo("N-E:TipoDI"), "D.N.I.")
                      Pon(Campo("DocumentoIdentidad"), "22222222J")
                      Pon(Campo("RazonSocial"), "NUEVO SOCIO")
                  End Sub)
        d.Ejecuta(Sub()
                      Muestra(Campo("Poblacion"))
                      ' F4 in Poblacion opens the town list; choosing a town also fills Nacion
                      ' and, once saved, the municipality code.
                      Anfitrion.Pulsa(Keys.F4)
                      Padre.Elige("Nombre", "UTRERA")
                  End Sub)
        Assert.Equal("ESPAÑA", Campo("Nacion").Text)
        ' The member number is assigned before the save, in step with the entity code.
        Assert.Equal("000004", Campo("NumeroSocio").Text)
        ' The save warns about missing bank data; answering "Yes" lets it go on, after which the
        ' record exists and both counters K.SOC and K.ENT stand at 4.
        d.Luego(Sub(v) Dialogos.Pulsa(v, "Yes")).Ejecuta(Sub() Anfitrion.Pulsa(Keys.F1))
        Assert.Contains(d.Vistos, Function(t) t.Contains("datos bancarios son obligatorios"))
        Assert.Equal("EXISTE", f.clCab.Estado)
        Assert.Equal("000004 UTRERA 41095 ESPAÑA", Valor("select concat_ws(' ', NumeroSocio, Poblacion, CodigoMunicipio, Nacion) from entidades where CodigoEntidad='E-000004'"))
        Assert.Equal(4, Valor("select VAN from constantesl where COD='K.SOC'"))
        Assert.Equal(4, Valor("select VAN from constantesl where COD='K.ENT'"))
        ' A new member is stored with one information subscription of type BOLETIN and one ALTA
        ' history entry without either being entered.
        Assert.Equal(1L, Valor("select count(*) from informacionarecibir i join enumeraciones e on e.idenumeracion=i.idTipoInformacion where CodigoEntidad='E-000004' and e.Codigo='TIPIAR.BOLETIN'"))
        Assert.Equal(1L, Valor("select count(*) from historicoentidades h join enumeraciones e on e.idenumeracion=h.idTipo where CodigoEntidad='E-000004' and e.Codigo='TIPHIS.ALTA'"))
    End Sub

    ''' <summary>Loads a member by its number and answers (closes) the alerts of the load.</summary>
    Private Sub Carga(ByVal NumeroSocio As String)
        d.Ejecuta(Sub() Pon(Campo("NumeroSocio"), NumeroSocio))
        ' Asserting EXISTE here makes a test fail at the load when the number is not found,
        ' instead of later on an empty form.
        Assert.Equal("EXISTE", f.clCab.Estado)
    End Sub

    ''' <summary>F1, answering each question with the given button; the texts shown go to d.Vistos.</summary>
    Private Sub Guarda(ParamArray Respuestas As String())
        ' The answers are queued before F1 because the questions only appear while F1 runs; with
        ' no answers, questions are only recorded.
        For Each r In Respuestas
            d.Luego(Sub(v) Dialogos.Pulsa(v, r))
        Next
        ' Activating f first makes F1 reach frmSocios even when a later child window such as
        ' frmRecibos or frmOrganosDirectivos has the focus.
        f.Activate()
        d.Ejecuta(Sub() Anfitrion.Pulsa(Keys.F1))
    End Sub

    ''' <summary>The details of a member's history rows of one type, one a line.</summary>
    Private Function Historial(ByVal Codigo As String, ByVal Tipo As String) As String
        ' group_concat joins every matching entry's Detalle with a line break between them, so one
        ' history row is one line of the result.
        Return Valor("select group_concat(Detalle separator '\n') from historicoentidades h join enumeraciones e on e.idenumeracion=h.idTipo where CodigoEntidad='" & Codigo & "' and e.Codigo='" & Tipo & "'").ToString
    End Function

    <Fact>
    Public Sub EditaYGuarda_HistorialDeCambiosYCopiaDeLaFicha()
        Carga("000001")
        d.Ejecuta(Sub()
                      Pon(Campo("Direccion"), "CALLE NUEVA 2")
                      ' Two changed fields each give their own line in the change history, with
                      ' the field's label, old value and new value.
                      Pon(Campo("N-E:TipoSocio"), "SOCIEDAD LIMITADA")
                  End Sub)
        Guarda()
        Assert.Equal("CALLE NUEVA 2", Valor("select Direccion from entidades where CodigoEntidad='E-000001'"))
        Dim Cambios = Historial("E-000001", "TIPHIS.CAMBIODATOS")
        Assert.Contains("Direccion. Anterior: CALLE REAL 1 Nuevo: CALLE NUEVA 2", Cambios)
        Assert.Contains("Tipo Socio. Anterior: INDIVIDUAL Nuevo: SOCIEDAD LIMITADA", Cambios)
        ' The save also stores a copy of the whole record, farm lines included, as
        ' MOD-E-000001.xml; its bytes are read as UTF-8 text to search for the farm.
        Dim Copia = Text.Encoding.UTF8.GetString(Valor("select f.Fichero from historicoentidades h join ficheros f on f.idFichero=h.idFicheroAsociado where h.CodigoEntidad='E-000001' and h.NombreFichero='MOD-E-000001.xml'"))
        Assert.Contains("<NombreFinca>EL OLIVAR</NombreFinca>", Copia)
    End Sub

    ''' <summary>Puts values into fields (name, value, name, value...), answering the messages they raise.</summary>
    Private Sub Rellena(ParamArray CamposValores As Object())
        d.Ejecuta(Sub()
                      ' Walks the array two at a time: element i is the field name and i+1 its
                      ' value, so ("N-E:CausaBaja", "", "DocumentoIdentidad", "") sets two fields;
                      ' the array needs an even count.
                      For i = 0 To CamposValores.Length - 1 Step 2
                          Teclado.Pon(Campo(CamposValores(i)), CamposValores(i + 1))
                      Next
                  End Sub)
    End Sub

    ''' <summary>F1 is refused with a message holding Texto, and the member stays as stored.</summary>
    Private Sub Rechazado(ByVal Texto As String, ParamArray Respuestas As String())
        ' Clearing first ensures the message asserted comes from this save and not from a step
        ' before it.
        d.Vistos.Clear()
        Guarda(Respuestas)
        Assert.Contains(d.Vistos, Function(t) t.Contains(Texto))
        ' A save that went through writes history rows for the member (see
        ' EditaYGuarda_HistorialDeCambiosYCopiaDeLaFicha), so zero rows shows nothing was stored.
        Assert.Equal(0L, Valor("select count(*) from historicoentidades where CodigoEntidad='E-000001'"))
    End Sub

    <Fact>
    Public Sub ComprobacionesAntesDeGuardar()
        Carga("000001")
        ' Each step repairs the previous error and causes the next one, so every check is met
        ' alone: leave date without cause, cause without date, then missing document, instalments,
        ' payment form and bank account.
        Rellena("FechaBaja", #6/30/2026#)
        Rechazado("La causa de la baja es obligatoria")
        Rellena("FechaBaja", DBNull.Value, "N-E:CausaBaja", "VOLUNTARIA")
        Rechazado("La fecha de la baja es obligatoria")
        Rellena("N-E:CausaBaja", "", "DocumentoIdentidad", "")
        Rechazado("documento de identidad es obligatorio")
        Rellena("DocumentoIdentidad", "12345678Z", "N-E:FraccionamientoPago", "")
        Rechazado("fraccionamiento de pago es obligatorio")
        Rellena("N-E:FraccionamientoPago", "ANUAL", "N-E:FormaPago", "")
        Rechazado("forma de pago es obligatoria")
        Rellena("N-E:FormaPago", "DOMICILIACION BANCARIA", "CuentaBancaria", "")
        ' "No" answers whether to continue without bank data, so the save stops there.
        Rechazado("datos bancarios son obligatorios", "No")
        Rellena("CuentaBancaria", "0200051333")
        Rechazado("datos bancarios son erróneos", "No")
        ' This account number differs from the refused one only in its last digit and passes,
        ' leaving the wrong IBAN prefix as the sole error.
        Rellena("CuentaBancaria", "0200051332", "PrefijoIBAN", "ES00")
        ' The bad IBAN prefix is reported as soon as it is typed and again on saving, where "No"
        ' refuses to go on.
        Assert.Contains(d.Vistos, Function(t) t.Contains("El Código IBAN es erróneo"))
        Rechazado("El Código IBAN es erróneo ¿Desea continuar", "No")
        ' Before they are taken: another entity's document or name.
        d.Vistos.Clear()
        ' Typing the document or name of another entity warns once for each, two messages, and the
        ' typed document is not kept: the field goes back to the value it had.
        Rellena("PrefijoIBAN", "ES91", "DocumentoIdentidad", "87654321X", "RazonSocial", "PEREZ RUIZ ANA")
        Assert.Equal(2, d.Vistos.Where(Function(t) t.Contains("Ya existe la entidad PEREZ RUIZ ANA")).Count)
        Assert.Equal("12345678Z", Campo("DocumentoIdentidad").Text)
        ' A D.N.I. gets its letter when the type is chosen.
        Rellena("N-E:TipoDI", "C.I.F.", "DocumentoIdentidad", "33333333", "N-E:TipoDI", "D.N.I.")
        Assert.Equal("33333333P", Campo("DocumentoIdentidad").Text)
        Guarda()
        Assert.Equal("33333333P", Valor("select DocumentoIdentidad from entidades where CodigoEntidad='E-000001'"))
        ' The bank's name follows the bank code, whichever part of the account is typed.
        d.Vistos.Clear()
        ' Typing only the bank code fills the bank name, and no message about an obsolete code is
        ' shown.
        Rellena("CodigoOficinaBanco", "0030")
        Assert.Equal("CAIXABANK", Campo("N-E:NombreBanco").Text)
        Assert.DoesNotContain(d.Vistos, Function(t) t.Contains("obsoleto"))
    End Sub

    <Fact>
    Public Sub Historial_BajaYNuevaAlta()
        Carga("000001")
        ' Setting leave date, cause and remarks writes one BAJA history entry holding the cause
        ' and the remarks.
        Rellena("FechaBaja", #6/30/2026#, "N-E:CausaBaja", "FALLECIMIENTO", "ObservacionesBaja", "AVISO DE LA FAMILIA")
        Guarda()
        Assert.Equal("Causa: FALLECIMIENTO Observaciones: AVISO DE LA FAMILIA", Historial("E-000001", "TIPHIS.BAJA"))
        ' Clearing date and cause re-registers the member: an ALTA entry with the member type is
        ' written and FechaBaja is stored as NULL.
        Rellena("FechaBaja", DBNull.Value, "N-E:CausaBaja", "")
        Guarda()
        Assert.Equal("Tipo: INDIVIDUAL", Historial("E-000001", "TIPHIS.ALTA"))
        Assert.Equal(DBNull.Value, Valor("select FechaBaja from entidades where CodigoEntidad='E-000001'"))
    End Sub

    <Fact>
    Public Sub NuevoSocio_SaltaLosNumerosYaUsados()
        ' A row inserted behind the screen already holds E-000004 and 000004, so the new member
        ' skips to E-000005 and 000005.
        Ejecuta("insert into entidades (CodigoEntidad, NumeroSocio, RazonSocial) values ('E-000004', '000004', 'ALTA A MANO')")
        Rellena("CodigoEntidad", "", "N-E:TipoSocio", "COOPERATIVA", "N-E:TipoDI", "C.I.F.", "DocumentoIdentidad", "F41000000", "RazonSocial", "COOPERATIVA NUEVA")
        Assert.Equal("E-000005", Campo("CodigoEntidad").Text)
        Assert.Equal("000005", Campo("NumeroSocio").Text)
        ' Number 000005 is taken after it was shown; the save, answered "Yes", moves on to 000006,
        ' leaving K.SOC at 6 while K.ENT stays at 5.
        Ejecuta("insert into entidades (CodigoEntidad, NumeroSocio, RazonSocial) values ('E-000099', '000005', 'OTRA A MANO')")
        Guarda("Yes")
        Assert.Equal("000006", Valor("select NumeroSocio from entidades where CodigoEntidad='E-000005'"))
        Assert.Equal(5, Valor("select VAN from constantesl where COD='K.ENT'"))
        Assert.Equal(6, Valor("select VAN from constantesl where COD='K.SOC'"))
    End Sub

    ''' <summary>The index of the row of a grid whose column holds Texto.</summary>
    Private Function FilaDe(ByVal g As DataGridView, ByVal Columna As String, ByVal Texto As String) As Integer
        ' Compares the bound DataRowView's value, not the cell text; First throws
        ' InvalidOperationException when no row holds Texto.
        Return g.Rows.Cast(Of DataGridViewRow).First(Function(r) Convert.ToString(CType(r.DataBoundItem, DataRowView)(Columna)) = Texto).Index
    End Function

    ''' <summary>Starts typing in a cell whose column has a drop-down list, and chooses in it the row whose ColumnaLista is Valor.</summary>
    Private Sub EligeEnCelda(ByVal g As DataGridView, ByVal Fila As Integer, ByVal Columna As String, ByVal ColumnaLista As String, ByVal Valor As String)
        Celda(g, Fila, Columna)
        ' The cell editor is opened with its content selected before Elige chooses from the
        ' column's list.
        g.BeginEdit(True)
        Anfitrion.Espera()
        Padre.Elige(ColumnaLista, Valor)
    End Sub

    <Fact>
    Public Sub Fincas_TotalDeHectareas()
        Carga("000001")
        Celda(f.TsRejFincas, 0, "HasExtensivoRegadio")
        ' The row's total is recomputed as soon as the cell changes, so 15.5 is asserted before
        ' any save.
        Padre.EscribeEnRejilla(f.TsRejFincas, "HasExtensivoRegadio", "3.5")
        Assert.Equal(15.5D, CDec(f.TsRejFincas.Columns("TotalHas").Value))
        ' A new line starts with no hectares and adds up what is typed.
        PulsaEnRejilla(f.TsRejFincas, Keys.Insert)
        Padre.EscribeEnRejilla(f.TsRejFincas, "NombreFinca", "LA VEGA")
        Padre.EscribeEnRejilla(f.TsRejFincas, "HasFrutal", "2")
        ' The new line's total is only its 2 fruit hectares; the unset columns count as zero and
        ' are stored as 0.0000.
        Assert.Equal(2D, CDec(f.TsRejFincas.Columns("TotalHas").Value))
        Guarda()
        Assert.Equal(15.5D, CDec(Valor("select TotalHas from fincas where NombreFinca='EL OLIVAR'")))
        Assert.Equal("0.0000 2.0000", Valor("select concat(HasExtensivoRegadio, ' ', TotalHas) from fincas where NombreFinca='LA VEGA' and CodigoEntidad='E-000001'"))
    End Sub

    <Fact>
    Public Sub OrganosDirectivos_VerDetallesAbreElOrgano()
        Carga("000001")
        Dim g = f.tsrejOrganosDirectivos
        PulsaEnRejilla(g, Keys.Insert)
        ' Choosing JUNTA DIRECTIVA in a new row and saving makes the member one of that organ's
        ' members.
        EligeEnCelda(g, 0, "Descripcion", "Descripcion", "JUNTA DIRECTIVA")
        Guarda()
        Assert.Equal(1L, Valor("select count(*) from miembrosorganos m join organosdirectivos o on o.idorgano=m.idorgano where CodigoEntidad='E-000001' and o.Descripcion='JUNTA DIRECTIVA'"))
        ' "Ver Detalles" opens frmOrganosDirectivos as another child, loaded with the organ, and
        ' selects its tab in the host's tab control.
        PulsaBotonDeRejilla(g, 0, "Ver Detalles")
        Dim Organo As frmOrganosDirectivos = Padre.MdiChildren.OfType(Of frmOrganosDirectivos).Single
        Assert.Equal("EXISTE", Organo.clCab.Estado)
        Assert.Equal("E-000001", Organo.TsrejCompuestoPor.Columns("CodigoEntidad").Value)
        Assert.Same(Organo.tp, Padre.tcFormularios.SelectedTab)
    End Sub

    <Fact>
    Public Sub Historial_AdjuntaYVeFicheros()
        ' Started before loading, since viewing the stored letter further down depends on it.
        Servicio.Arranca()
        ' A stored letter and a TIPHIS.IMP history entry pointing to it, dated a day back, are
        ' inserted before loading so the grid shows them.
        Ejecuta("insert into ficheros (idFichero, Descripcion, Fecha, Fichero, NombreFichero) values (50, 'CARTA', now(), 'texto de la carta', 'carta-50.txt')")
        Ejecuta("insert into historicoentidades (CodigoEntidad, idTipo, Detalle, Fecha, idUsuario, NombreFichero, idFicheroAsociado) select 'E-000001', idenumeracion, 'CARTA ENVIADA', now() - interval 1 day, 1, 'carta-50.txt', 50 from enumeraciones where Codigo='TIPHIS.IMP'")
        Carga("000001")
        Dim g = f.TsRejHistorico
        PulsaEnRejilla(g, Keys.Insert)
        ' Insert does not put the new row at index 0 when rows already exist, so its index is read
        ' from CurrentRow.
        Dim n = g.CurrentRow.Index
        EligeEnCelda(g, n, "Tipo", "Descripcion", "OBSERVACION")
        Celda(g, n, "Detalle")
        Padre.EscribeEnRejilla(g, "Detalle", "CONTRATO FIRMADO")
        Dim Contrato = IO.Path.Combine(IO.Path.GetTempPath, "contrato.txt")
        IO.File.WriteAllText(Contrato, "contrato de prueba")
        ' The file dialog opened by "Adjuntar Fichero" is answered with the temporary file's path.
        d.Luego(Sub(v) Dialogos.Fichero(v, Contrato)).Ejecuta(Sub() PulsaBotonDeRejilla(g, n, "Adjuntar Fichero"))
        Guarda()
        ' The attachment is saved with its content, its file name and user id 1.
        Assert.Equal("contrato de prueba", Text.Encoding.UTF8.GetString(Valor("select Fichero from historicoentidades where Detalle='CONTRATO FIRMADO' and NombreFichero='contrato.txt' and idUsuario=1")))
        ' Each file is written out to be opened: the attached one under a new name, the stored one as the service names it.
        Dim Antes = IO.Directory.GetFiles(IO.Path.GetTempPath, "*.txt")
        d.Ejecuta(Sub() PulsaBotonDeRejilla(g, FilaDe(g, "Detalle", "CONTRATO FIRMADO"), "Ver Fichero"))
        Assert.Equal("contrato de prueba", IO.File.ReadAllText(IO.Directory.GetFiles(IO.Path.GetTempPath, "*.txt").Except(Antes).Single))
        d.Ejecuta(Sub() PulsaBotonDeRejilla(g, FilaDe(g, "Detalle", "CARTA ENVIADA"), "Ver Fichero"))
        ' The stored letter is written to RutaTmp under its stored name, carta-50.txt.
        Assert.Equal("texto de la carta", IO.File.ReadAllText(IO.Path.Combine(dcfg.ConstantesCliente.RutaTmp, "carta-50.txt")))
        ' An entry written by hand can be deleted, not one the program wrote.
        Celda(g, FilaDe(g, "Detalle", "CARTA ENVIADA"), "Detalle")
        ' Control+Delete on the program-written TIPHIS.IMP entry is refused with a message; on the
        ' typed entry it removes the row, and the save deletes it from the table.
        d.Ejecuta(Sub() PulsaEnRejilla(g, Keys.Control Or Keys.Delete))
        Assert.Contains(d.Vistos, Function(t) t.Contains("No se puede eliminar este tipo de historial"))
        Celda(g, FilaDe(g, "Detalle", "CONTRATO FIRMADO"), "Detalle")
        PulsaEnRejilla(g, Keys.Control Or Keys.Delete)
        Guarda()
        Assert.Equal(0L, Valor("select count(*) from historicoentidades where Detalle='CONTRATO FIRMADO'"))
        Assert.Equal(1L, Valor("select count(*) from historicoentidades where Detalle='CARTA ENVIADA'"))
    End Sub

    <Fact>
    Public Sub Recibos_MasDetallesAbreElRecibo()
        Carga("000002")
        ' The pending receipt's "Mas Detalles" opens frmRecibos loaded with that receipt, its last
        ' movement and its three movements.
        PulsaBotonDeRejilla(f.tsrejRecibosPendientes, 0, "Mas Detalles")
        Dim Recibo As frmRecibos = Padre.MdiChildren.OfType(Of frmRecibos).Single
        Assert.Equal("EXISTE", Recibo.clCab.Estado)
        Assert.Equal("CU26-000002", Recibo.clCab.colControles("CodigoRecibo").Text)
        Assert.Equal("DEVUELTO POR EL BANCO", Recibo.clCab.colControles("N-E:UltimoMovimientoEconomico").Text)
        Assert.Equal(3, Recibo.clCab.dsDatos.Tables("movimientosrecibos").Rows.Count)
        Assert.Equal("DEVUELTO POR EL BANCO", CType(f.tsrejHistorialRecibos.DataSource, DataView)(0)("UltimoMovimiento"))
        ' The receipts-history grid's button opens a second frmRecibos instead of reusing the
        ' first, and the new one's tab is selected.
        PulsaBotonDeRejilla(f.tsrejHistorialRecibos, 0, "Mas Detalles")
        Assert.Equal(2, Padre.MdiChildren.OfType(Of frmRecibos).Count)
        Assert.Same(Padre.MdiChildren.OfType(Of frmRecibos).Last.tp, Padre.tcFormularios.SelectedTab)
    End Sub

    <Fact>
    Public Sub InformacionCompuestoPorYMiembroDe()
        Carga("000001")
        PulsaEnRejilla(f.tsrejTiposInformacion, Keys.Insert)
        ' Each of the three grids gets a new row whose cell is chosen from its list: information
        ' type, child entity and parent entity.
        EligeEnCelda(f.tsrejTiposInformacion, 0, "descripcion", "descripcion", "CIRCULARES")
        PulsaEnRejilla(f.TsrejCompuestoPor, Keys.Insert)
        EligeEnCelda(f.TsrejCompuestoPor, 0, "CodigoEntidadHija", "CodigoEntidad", "E-000002")
        PulsaEnRejilla(f.TsRejMiembroDe, Keys.Insert)
        EligeEnCelda(f.TsRejMiembroDe, 0, "CodigoEntidadPadre", "CodigoEntidad", "E-000003")
        Guarda()
        Assert.Equal(1L, Valor("select count(*) from informacionarecibir i join enumeraciones e on e.idenumeracion=i.idTipoInformacion where CodigoEntidad='E-000001' and e.Codigo='TIPIAR.CIRCULARES'"))
        ' "Compuesto por" saves the member as parent and "Miembro de" as child, both in
        ' entidadesrelacionadas.
        Assert.Equal(1L, Valor("select count(*) from entidadesrelacionadas where CodigoEntidadPadre='E-000001' and CodigoEntidadHija='E-000002'"))
        Assert.Equal(1L, Valor("select count(*) from entidadesrelacionadas where CodigoEntidadPadre='E-000003' and CodigoEntidadHija='E-000001'"))
        ' After the save the child row shows the related entity's name, not just its code.
        Assert.Equal("PEREZ RUIZ ANA", f.TsrejCompuestoPor.Columns("RazonSocial").Text)
    End Sub

    ''' <summary>The files stored for a member's printed documents, as text (the ODT's content.xml, the DOCX's document.xml).</summary>
    Private Function Impreso(ByVal Extension As String) As String
        ' Only files of type TIPFIC.CARENT whose name ends in the given extension are read.
        Dim Bytes As Byte() = Valor("select f.Fichero from historicoentidades h join ficheros f on f.idFichero=h.idFicheroAsociado join enumeraciones t on t.idenumeracion=f.idTipo " &
                                    "where h.CodigoEntidad='E-000002' and t.Codigo='TIPFIC.CARENT' and f.NombreFichero like '%." & Extension & "'")
        Using z As New IO.Compression.ZipArchive(New IO.MemoryStream(Bytes))
            ' Any extension other than "odt" takes the word/document.xml entry.
            Using r As New IO.StreamReader(z.GetEntry(If(Extension = "odt", "content.xml", "word/document.xml")).Open)
                Return r.ReadToEnd
            End Using
        End Using
    End Function

    <Fact>
    Public Sub ImprimeDocumentosDePlantilla()
        Carga("000002")
        For Each Plantilla In {"CARTA.ODT", "CARTA.DOCX"}
            ' Queued before the toolbar button: it selects the template's row, then BeginInvoke
            ' defers the click on GenerarImpreso and the Close until the handler has returned.
            d.Luego(Sub(v)
                        Dim g As DataGridView = v.Controls.Find("TDRejilla", True)(0)
                        ' Plantilla is the loop's own variable, so each handler picks the template
                        ' of its turn.
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CType(r.DataBoundItem, DataRowView)("Codigo") = Plantilla).Cells(0)
                        v.BeginInvoke(Sub()
                                          CType(v.Controls.Find("GenerarImpreso", True)(0), Button).PerformClick()
                                          v.Close()
                                      End Sub)
                    End Sub).Ejecuta(Sub() Padre.PulsaBoton("tlbODT"))
        Next
        ' The merge fields are filled from the member's number and its pending receipt.
        Assert.Contains("Estimado socio nº 000002", Impreso("odt"))
        Assert.Contains("CU26-000002 (CUOTA 2026), es de 60,00 euros", Impreso("odt"))
        Assert.Contains("tiene 1 recibos pendientes", Impreso("docx"))
        ' Each printed template writes one history entry beginning "Impresión : CARTA", two in
        ' all.
        Assert.Equal(2L, Valor("select count(*) from historicoentidades h join enumeraciones t on t.idenumeracion=h.idTipo where CodigoEntidad='E-000002' and t.Codigo='TIPHIS.IMP' and Detalle like 'Impresión : CARTA%'"))
    End Sub

    ''' <summary>The text boxes of a window, at any depth.</summary>
    Private Shared Function Cajas(ByVal c As Control) As IEnumerable(Of TextBox)
        ' Recursive: a window's own text boxes come first, then those inside each child container,
        ' so First takes a top-level box when there is one.
        Return c.Controls.OfType(Of TextBox).Concat(c.Controls.Cast(Of Control).SelectMany(AddressOf Cajas))
    End Function

    <Fact>
    Public Sub CambiaElNumeroDeSocio_SoloConPermiso()
        Carga("000002")
        d.Luego(Sub(v)
                    ' The change dialog's first text box gets 42; the member becomes E-000042 with
                    ' number 000042, and its receipt moves to the new code.
                    Cajas(v).First.Text = "42"
                    Dialogos.Pulsa(v, "OK")
                End Sub).Ejecuta(Sub() Padre.PulsaBoton("tlbCambiarSocio"))
        Assert.Equal("EXISTE", f.clCab.Estado)
        Assert.Equal("E-000042", Campo("CodigoEntidad").Text)
        Assert.Equal("000042", Valor("select NumeroSocio from entidades where CodigoEntidad='E-000042'"))
        Assert.Equal("E-000042", Valor("select CodigoEntidad from recibos where CodigoRecibo='CU26-000002'"))
        ' Without the VAR.CAMBIONUMSOC permission, a newly opened frmSocios shows the
        ' change-number button hidden.
        Ejecuta("delete from autorizaciones where CodigoPermiso='VAR.CAMBIONUMSOC'")
        Dim Otro As frmSocios = Nothing
        d.Ejecuta(Sub() Otro = Padre.Abre(Of frmSocios)())
        Assert.False(Otro.Controls.Find("tbGenerico", True).Cast(Of ToolBar).Single.Buttons.Cast(Of ToolBarButton).Single(Function(b) b.Name = "tlbCambiarSocio").Visible)
    End Sub

End Class
