Imports ProcesosClienteTaltatecSocios

''' <summary>The reference screens that reach frmSocios' lookups (frmVDDPoblaciones, frmVDDPoblaciones2):
''' frmMunicipios and frmOrganosDirectivos, their jobs and their rules.</summary>
Public Class ReferenciaSocios
    Implements IDisposable

    ''' <summary>
    ''' The host window that opens every screen in these tests; Dispose releases it, so no window
    ''' outlives its test.
    ''' </summary>
    Private ReadOnly a As New Anfitrion
    Private ReadOnly d As New Dialogos

    Public Sub New()
        ' Each test starts from the same seeded database, so the codes and counts asserted below
        ' can be written as fixed values.
        ReiniciaBaseDatos()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        a.Dispose()
    End Sub

    <Fact>
    Public Sub Municipios_NuevoConSuComarcaYCodigoPostal()
        Dim f = a.Abre(Of frmMunicipios)()
        a.Escribe("CodigoMunicipio", "41055")
        ' A municipality code that is not stored turns the header to "NUEVO" and fills the
        ' province from the code's leading digits; 41055 is saved with CodigoProvincia 41.
        Assert.Equal("NUEVO", f.clCab.Estado)
        Assert.Equal("SEVILLA", a.Campo("N-E:Provincia").Text)
        a.Escribe("Nombre", "LEBRIJA")
        a.Pulsa(Keys.F2)
        a.Elige("CodigoComarca", "4103")
        Assert.Equal("BAJO GUADALQUIVIR", a.Campo("N-E:Comarca").Text)
        f.tdrCodigosPostales.Focus()
        a.Pulsa(Keys.Insert)
        a.EscribeEnRejilla(f.tdrCodigosPostales, "CodigoPostal", "41740")
        ' F1 saves through d.Ejecuta, so any message the save shows lands in d.Vistos; the final
        ' Assert.Empty proves none appeared.
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Equal("LEBRIJA 4103 41", Valor("select concat(Nombre,' ',CodigoComarca,' ',CodigoProvincia) from municipios where CodigoMunicipio='41055'"))
        Assert.Equal("41740", Valor("select group_concat(CodigoPostal) from codigospostales where CodigoMunicipio='41055'"))
        Assert.Empty(d.Vistos)
    End Sub

    <Fact>
    Public Sub Municipios_RechazaProvinciaComarcaYCodigoPostalQueNoCorresponden()
        Dim f = a.Abre(Of frmMunicipios)()
        ' Province 99 does not exist, so the code is refused and the header stays "S/I" instead of
        ' becoming "NUEVO".
        d.Ejecuta(Sub() a.Escribe("CodigoMunicipio", "99001"))
        Assert.Contains(d.Vistos, Function(t) t.Contains("No existe la provincia 99"))
        Assert.Equal("S/I", f.clCab.Estado)
        a.Escribe("CodigoMunicipio", "41055")
        ' Comarca 2101 belongs to another province, so after the message the field is emptied
        ' rather than kept.
        d.Ejecuta(Sub() a.Escribe("CodigoComarca", "2101"))
        Assert.Contains(d.Vistos, Function(t) t.Contains("La comarca CONDADO DE HUELVA no es de la provincia 41"))
        Assert.Equal("", a.Campo("CodigoComarca").Text)
        f.tdrCodigosPostales.Focus()
        a.Pulsa(Keys.Insert)
        ' The postal code does not match the municipality's province, so after the message the new
        ' grid cell is left empty.
        d.Ejecuta(Sub() a.EscribeEnRejilla(f.tdrCodigosPostales, "CodigoPostal", "21740"))
        Assert.Contains(d.Vistos, Function(t) t.Contains("El código postal no corresponde a esta provincia"))
        Assert.Equal("", f.tdrCodigosPostales.Columns("CodigoPostal").Text)
    End Sub

    <Fact>
    Public Sub OrganosDirectivos_NuevoOrganoConSusMiembrosYSusPoblaciones()
        Dim f = a.Abre(Of frmOrganosDirectivos)()
        a.Escribe("Descripcion", "COMISION")
        ' A new organ gets today's date as FechaAlta without it being typed.
        Assert.Equal(Today, CDate(CObj(a.Campo("FechaAlta")).Value).Date)
        Dim g = f.TsrejCompuestoPor
        g.Focus()
        a.Pulsa(Keys.Insert)
        a.Pulsa(Keys.F2)
        a.Elige("CodigoEntidad", "E-000002")
        Assert.Equal("PEREZ RUIZ ANA", g.Columns("RazonSocial").Text)
        ' Enter moves on in the first member row so a municipality can be chosen for it; the
        ' second row is saved without one, which the query prints as '-' through ifnull.
        a.Pulsa(Keys.Enter)
        a.Pulsa(Keys.F2)
        a.Elige("CodigoMunicipio", "41024")
        a.Pulsa(Keys.Insert)
        a.Pulsa(Keys.F2)
        a.Elige("CodigoEntidad", "E-000001")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Equal("E-000001 -,E-000002 41024", Valor("select group_concat(concat(CodigoEntidad,' ',ifnull(CodigoMunicipio,'-')) order by CodigoEntidad) from miembrosorganos m join organosdirectivos o on o.idorgano=m.idOrgano where Descripcion='COMISION'"))
        ' F6 clears the screen; typing the description again reloads the stored organ, and both
        ' member rows come back.
        d.Ejecuta(Sub() a.Pulsa(Keys.F6))
        a.Escribe("Descripcion", "COMISION")
        Assert.Equal(2, g.Rows.Count)
        Assert.Empty(d.Vistos)
    End Sub
End Class
