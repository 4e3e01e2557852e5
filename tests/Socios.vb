Imports ProcesosClienteTaltatecSocios

''' <summary>frmSocios as the host opens it: find, create, edit and save members, their lines and its toolbar.</summary>
Public Class Socios
    Implements IDisposable

    Private ReadOnly Padre As Anfitrion
    Private ReadOnly d As New Dialogos
    Private f As frmSocios

    Public Sub New()
        ReiniciaBaseDatos()
        Padre = New Anfitrion
        d.Ejecuta(Sub() f = Padre.Abre(Of frmSocios)())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Padre.Cierra()
    End Sub

    Private Function Campo(ByVal Nombre As String) As Control
        Return f.clCab.colControles(Nombre)
    End Function

    <Fact>
    Public Sub BuscaPorNumeroDeSocio()
        d.Ejecuta(Sub() Escribe(Campo("NumeroSocio"), "000002"))
        Assert.Equal("EXISTE", f.clCab.Estado)
        Assert.Equal("E-000002", Campo("CodigoEntidad").Text)
        Assert.Equal("PEREZ RUIZ ANA", Campo("RazonSocial").Text)
        Assert.Contains(d.Vistos, Function(t) t.Contains("recibos devueltos o no pagados"))
    End Sub

    <Fact>
    Public Sub BuscaConF2EnLaListaDeEntidades()
        d.Luego(Sub(v)
                    Dim Lista As Object = v
                    Lista.tbBusqueda.Text = "SANCHEZ"
                    Caracter(v, ChrW(13))
                End Sub)
        d.Ejecuta(Sub() Pulsa(f, Keys.F2))
        Assert.Equal("EXISTE", f.clCab.Estado)
        Assert.Equal("000003", Campo("NumeroSocio").Text)
        Assert.Contains(d.Vistos, Function(t) t.Contains("dado de baja por VOLUNTARIA"))
    End Sub

    <Fact>
    Public Sub NuevoSocio_NumerosDeLosContadoresYValoresIniciales()
        d.Ejecuta(Sub() Escribe(Campo("CodigoEntidad"), ""))
        Assert.Equal("NUEVO", f.clCab.Estado)
        Assert.Equal("E-000004", Campo("CodigoEntidad").Text)
        Assert.Equal("DOMICILIACION BANCARIA", Campo("N-E:FormaPago").Text)
        Assert.Equal("ANUAL", Campo("N-E:FraccionamientoPago").Text)
        d.Ejecuta(Sub()
                      Escribe(Campo("N-E:TipoSocio"), "INDIVIDUAL")
                      Escribe(Campo("N-E:TipoDI"), "D.N.I.")
                      Escribe(Campo("DocumentoIdentidad"), "22222222J")
                      Escribe(Campo("RazonSocial"), "NUEVO SOCIO")
                  End Sub)
        Assert.Equal("000004", Campo("NumeroSocio").Text)
        d.Luego(Sub(v) Dialogos.Pulsa(v, "Sí")).Ejecuta(Sub() Pulsa(f, Keys.F1))
        Assert.Contains(d.Vistos, Function(t) t.Contains("datos bancarios son obligatorios"))
        Assert.Equal("EXISTE", f.clCab.Estado)
        Assert.Equal("000004", Valor("select NumeroSocio from entidades where CodigoEntidad='E-000004'"))
        Assert.Equal(4, Valor("select VAN from constantesl where COD='K.SOC'"))
        Assert.Equal(4, Valor("select VAN from constantesl where COD='K.ENT'"))
        Assert.Equal(1L, Valor("select count(*) from informacionarecibir i join enumeraciones e on e.idenumeracion=i.idTipoInformacion where CodigoEntidad='E-000004' and e.Codigo='TIPIAR.BOLETIN'"))
        Assert.Equal(1L, Valor("select count(*) from historicoentidades h join enumeraciones e on e.idenumeracion=h.idTipo where CodigoEntidad='E-000004' and e.Codigo='TIPHIS.ALTA'"))
    End Sub

    ''' <summary>Loads a member by its number and answers (closes) the alerts of the load.</summary>
    Private Sub Carga(ByVal NumeroSocio As String)
        d.Ejecuta(Sub() Escribe(Campo("NumeroSocio"), NumeroSocio))
        Assert.Equal("EXISTE", f.clCab.Estado)
    End Sub

    ''' <summary>F1, answering each question with the given button; the texts shown go to d.Vistos.</summary>
    Private Sub Guarda(ParamArray Respuestas As String())
        For Each r In Respuestas
            d.Luego(Sub(v) Dialogos.Pulsa(v, r))
        Next
        d.Ejecuta(Sub() Pulsa(f, Keys.F1))
    End Sub

    ''' <summary>The details of a member's history rows of one type, one a line.</summary>
    Private Function Historial(ByVal Codigo As String, ByVal Tipo As String) As String
        Return Valor("select group_concat(Detalle separator '\n') from historicoentidades h join enumeraciones e on e.idenumeracion=h.idTipo where CodigoEntidad='" & Codigo & "' and e.Codigo='" & Tipo & "'").ToString
    End Function

    <Fact>
    Public Sub EditaYGuarda_HistorialDeCambiosYCopiaDeLaFicha()
        Carga("000001")
        d.Ejecuta(Sub()
                      Escribe(Campo("Direccion"), "CALLE NUEVA 2")
                      Escribe(Campo("N-E:TipoSocio"), "SOCIEDAD LIMITADA")
                  End Sub)
        Guarda()
        Assert.Equal("CALLE NUEVA 2", Valor("select Direccion from entidades where CodigoEntidad='E-000001'"))
        Dim Cambios = Historial("E-000001", "TIPHIS.CAMBIODATOS")
        Assert.Contains("Direccion. Anterior: CALLE REAL 1 Nuevo: CALLE NUEVA 2", Cambios)
        Assert.Contains("Tipo Socio. Anterior: INDIVIDUAL Nuevo: SOCIEDAD LIMITADA", Cambios)
        Dim Copia = Text.Encoding.UTF8.GetString(Valor("select f.Fichero from historicoentidades h join ficheros f on f.idFichero=h.idFicheroAsociado where h.CodigoEntidad='E-000001' and h.NombreFichero='MOD-E-000001.xml'"))
        Assert.Contains("<NombreFinca>EL OLIVAR</NombreFinca>", Copia)
    End Sub

    ''' <summary>Puts values into fields (name, value, name, value...), answering the messages they raise.</summary>
    Private Sub Pon(ParamArray CamposValores As Object())
        d.Ejecuta(Sub()
                      For i = 0 To CamposValores.Length - 1 Step 2
                          Escribe(Campo(CamposValores(i)), CamposValores(i + 1))
                      Next
                  End Sub)
    End Sub

    ''' <summary>F1 is refused with a message holding Texto, and the member stays as stored.</summary>
    Private Sub Rechazado(ByVal Texto As String, ParamArray Respuestas As String())
        d.Vistos.Clear()
        Guarda(Respuestas)
        Assert.Contains(d.Vistos, Function(t) t.Contains(Texto))
        Assert.Equal(0L, Valor("select count(*) from historicoentidades where CodigoEntidad='E-000001'"))
    End Sub

    <Fact>
    Public Sub ComprobacionesAntesDeGuardar()
        Carga("000001")
        Pon("FechaBaja", #6/30/2026#)
        Rechazado("La causa de la baja es obligatoria")
        Pon("FechaBaja", DBNull.Value, "N-E:CausaBaja", "VOLUNTARIA")
        Rechazado("La fecha de la baja es obligatoria")
        Pon("N-E:CausaBaja", "", "DocumentoIdentidad", "")
        Rechazado("documento de identidad es obligatorio")
        Pon("DocumentoIdentidad", "12345678Z", "N-E:FraccionamientoPago", "")
        Rechazado("fraccionamiento de pago es obligatorio")
        Pon("N-E:FraccionamientoPago", "ANUAL", "N-E:FormaPago", "")
        Rechazado("forma de pago es obligatoria")
        Pon("N-E:FormaPago", "DOMICILIACION BANCARIA", "CuentaBancaria", "")
        Rechazado("datos bancarios son obligatorios", "No")
        Pon("CuentaBancaria", "0200051333")
        Rechazado("datos bancarios son erróneos", "No")
        Pon("CuentaBancaria", "0200051332", "PrefijoIBAN", "ES00")
        Assert.Contains(d.Vistos, Function(t) t.Contains("El Código IBAN es erróneo"))
        Rechazado("El Código IBAN es erróneo ¿Desea continuar", "No")
        ' Before they are taken: another entity's document or name, a D.N.I. with a wrong letter.
        d.Vistos.Clear()
        Pon("PrefijoIBAN", "ES91", "DocumentoIdentidad", "87654321X", "RazonSocial", "PEREZ RUIZ ANA", "DocumentoIdentidad", "33333333A")
        Assert.Equal(3, d.Vistos.Where(Function(t) t.Contains("Ya existe la entidad PEREZ RUIZ ANA") OrElse t.Contains("letra del D.N.I. no es correcta: 33333333P")).Count)
        Assert.Equal("12345678Z", Campo("DocumentoIdentidad").Text)
        ' A D.N.I. gets its letter when the type is chosen.
        Pon("N-E:TipoDI", "C.I.F.", "DocumentoIdentidad", "33333333", "N-E:TipoDI", "D.N.I.")
        Assert.Equal("33333333P", Campo("DocumentoIdentidad").Text)
        Guarda()
        Assert.Equal("33333333P", Valor("select DocumentoIdentidad from entidades where CodigoEntidad='E-000001'"))
    End Sub

    <Fact>
    Public Sub Historial_BajaYNuevaAlta()
        Carga("000001")
        Pon("FechaBaja", #6/30/2026#, "N-E:CausaBaja", "FALLECIMIENTO", "ObservacionesBaja", "AVISO DE LA FAMILIA")
        Guarda()
        Assert.Equal("Causa: FALLECIMIENTO Observaciones: AVISO DE LA FAMILIA", Historial("E-000001", "TIPHIS.BAJA"))
        Pon("FechaBaja", DBNull.Value, "N-E:CausaBaja", "")
        Guarda()
        Assert.Equal("Tipo: INDIVIDUAL", Historial("E-000001", "TIPHIS.ALTA"))
        Assert.Equal(DBNull.Value, Valor("select FechaBaja from entidades where CodigoEntidad='E-000001'"))
    End Sub

    <Fact>
    Public Sub NuevoSocio_SaltaLosNumerosYaUsados()
        Ejecuta("insert into entidades (CodigoEntidad, NumeroSocio, RazonSocial) values ('E-000004', '000004', 'ALTA A MANO')")
        Pon("CodigoEntidad", "", "N-E:TipoSocio", "COOPERATIVA", "N-E:TipoDI", "C.I.F.", "DocumentoIdentidad", "F41000000", "RazonSocial", "COOPERATIVA NUEVA")
        Assert.Equal("E-000005", Campo("CodigoEntidad").Text)
        Assert.Equal("000005", Campo("NumeroSocio").Text)
        Ejecuta("insert into entidades (CodigoEntidad, NumeroSocio, RazonSocial) values ('E-000099', '000005', 'OTRA A MANO')")
        Guarda("Sí")
        Assert.Equal("000006", Valor("select NumeroSocio from entidades where CodigoEntidad='E-000005'"))
        Assert.Equal(5, Valor("select VAN from constantesl where COD='K.ENT'"))
        Assert.Equal(6, Valor("select VAN from constantesl where COD='K.SOC'"))
    End Sub

End Class
