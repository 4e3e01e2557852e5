Imports ProcesosClienteTaltatecSocios

''' <summary>The reference tables' screens, each opened as the host opens it and worked as a user works it.</summary>
Public Class Referencia
    Implements IDisposable

    Private ReadOnly a As New Anfitrion
    Private ReadOnly d As New Dialogos

    ''' <summary>
    ''' Reference screens need only the reset database, not the receipts data.
    ''' </summary>
    Public Sub New()
        ReiniciaBaseDatos()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        a.Dispose()
    End Sub

    <Fact>
    Public Sub Bancos_EligeEnLaListaModificaGuardaEliminaYSale()
        Dim f = a.Abre(Of frmBancos)()
        a.Campo("Codigo").Focus()
        ' F2 on Codigo opens the list that Elige picks from.
        a.Pulsa(Keys.F2)
        a.Elige("Codigo", "0182")
        Assert.Equal("EXISTE", f.clCab.Estado)
        Assert.Equal("BBVA", a.Campo("Nombre").Text)
        a.Escribe("BIC", "BBVAESMM999")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Equal("BBVAESMM999", Valor("select BIC from bancos where Codigo='0182'"))
        ' Deleting asks for confirmation, which is answered Yes.
        d.Luego(Sub(m) Dialogos.Pulsa(m, "Yes")).Ejecuta(Sub() a.Pulsa(Keys.F7))
        Assert.Equal(0L, Valor("select count(*) from bancos where Codigo='0182'"))
        ' After the delete, the header goes back to S/I.
        Assert.Equal("S/I", f.clCab.Estado)
        d.Ejecuta(Sub() a.Pulsa(Keys.F8))
        Assert.True(f.IsDisposed)
        ' Exactly one text is gathered over save, delete and close together.
        Assert.Equal(1, d.Vistos.Count)
    End Sub

    <Fact>
    Public Sub Cuotas_NuevoPeriodoConSuSerieYPrecios()
        Dim f = a.Abre(Of frmCuotas)()
        ' A period not yet in cuotas puts the header in the NUEVO state.
        a.Escribe("Periodo", "2027")
        Assert.Equal("NUEVO", f.clCab.Estado)
        a.Pulsa(Keys.F2)
        a.Elige("Descripcion", "CUOTAS ORDINARIAS")
        a.Escribe("Concepto", "CUOTA 2027")
        a.Escribe("Frutal", "5")
        a.Escribe("Minimo", "70")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        ' The chosen series is saved by its id, and the prices keep the columns' scale: 5 becomes
        ' 5.0000 and 70 becomes 70.00.
        Assert.Equal("59 CUOTA 2027 5.0000 70.00", Valor("select concat(idSerie,' ',Concepto,' ',Frutal,' ',Minimo) from cuotas where Periodo=2027"))
        d.Ejecuta(Sub() a.Pulsa(Keys.F6))
        ' F6 clears the screen; reloading 2027 then shows the saved series by its description.
        Assert.Equal("", a.Campo("N-E:Serie").Text)
        a.Escribe("Periodo", "2027")
        Assert.Equal("CUOTAS ORDINARIAS", a.Campo("N-E:Serie").Text)
        Assert.Empty(d.Vistos)
    End Sub

    <Fact>
    Public Sub Enumeraciones_AnadeUnValorAlGrupo()
        Dim f = a.Abre(Of frmEnumeraciones)()
        ' The SERR group starts with one value.
        a.Escribe("grupo", "SERR")
        Assert.Equal(1, f.TsrejParametros.Rows.Count)
        f.TsrejParametros.Focus()
        a.Pulsa(Keys.Insert)
        a.EscribeEnRejilla(f.TsrejParametros, "Codigo", "EX")
        a.EscribeEnRejilla(f.TsrejParametros, "Descripcion", "CUOTAS EXTRAORDINARIAS")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        ' The code typed as EX is stored with its group prefix, as SERR.EX, and the new value is
        ' not hidden (oculto 0).
        Assert.Equal("CUOTAS EXTRAORDINARIAS 0", Valor("select concat(Descripcion,' ',oculto) from enumeraciones where Codigo='SERR.EX' and grupo='SERR'"))
    End Sub

    <Fact>
    Public Sub GruposUsuarios_NuevoGrupoYUnoConUsuariosQueNoSePuedeEliminar()
        Dim f = a.Abre(Of frmGruposUsuarios)()
        a.Escribe("Descripcion", "CONTABILIDAD")
        Assert.Equal("NUEVO", f.clCab.Estado)
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Equal(1, Valor("select idGrupoMenu from gruposusuarios where Descripcion='CONTABILIDAD'"))
        d.Ejecuta(Sub() a.Pulsa(Keys.F6))
        a.Escribe("Descripcion", "ADMINISTRADORES")
        ' ADMINISTRADORES loads with user admin in its grid, which is why deleting the group is
        ' refused.
        Assert.Equal("admin", f.tsrejMovimientos.Columns("Usuario").Text)
        d.Ejecuta(Sub() a.Pulsa(Keys.F7))
        Assert.Contains(d.Vistos, Function(t) t.Contains("No se puede eliminar"))
        Assert.Equal(1L, Valor("select count(*) from gruposusuarios where Descripcion='ADMINISTRADORES'"))
    End Sub

    <Fact>
    Public Sub Usuarios_NuevoUsuarioConGrupoCuentaYContrasena()
        Dim f = a.Abre(Of frmUsuarios)()
        a.Escribe("Usuario", "pepe")
        a.Escribe("Nombre", "PEPE PEREZ")
        a.Pulsa(Keys.F2)
        a.Elige("Descripcion", "ADMINISTRADORES")
        a.Escribe("email", "pepe@example")
        a.Pulsa(Keys.F2)
        a.Elige("Codigo", "GENERAL")
        a.Escribe("N-E:Contraseña", "secreta")
        a.Escribe("N-E:RepContraseña", "secreta")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        ' The password is compared inside SQL against sha1 of the salted text, so the test never
        ' needs the hash itself.
        Assert.Equal("PEPE PEREZ 1 1 2 1", Valor("select concat(Nombre,' ',idGrupo,' ',idCuenta,' ',idGrupoBD,' ',SHA1Passwd=sha1('SALT_PLACEHOLDER.secreta')) from usuarios where Usuario='pepe'"))
        d.Ejecuta(Sub() a.Pulsa(Keys.F6))
        a.Escribe("Usuario", "pepe")
        ' After clearing and reloading pepe, the group and account show by their descriptions.
        Assert.Equal("ADMINISTRADORES", a.Campo("N-E:Grupo").Text)
        Assert.Equal("GENERAL", a.Campo("N-E:Cuenta").Text)
        Assert.Empty(d.Vistos)
    End Sub

    <Fact>
    Public Sub CuentasCorreo_NuevaCuentaYNoAbreUnaOculta()
        Dim f = a.Abre(Of frmCuentasCorreo)()
        a.Escribe("Codigo", "AVISOS")
        a.Escribe("ServidorSMTP", "smtp.example")
        a.Escribe("Remitente", "avisos@example")
        a.Escribe("CuentaCorreo", "avisos@example")
        a.Escribe("Password", "clave")
        a.Escribe("Puerto", "587")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Equal("smtp.example 587 0", Valor("select concat(ServidorSMTP,' ',Puerto,' ',Oculto) from cuentascorreo where Codigo='AVISOS'"))
        ' The account is hidden directly in the database, not through the screen.
        Ejecuta("update cuentascorreo set Oculto=1 where Codigo='AVISOS'")
        d.Ejecuta(Sub() a.Pulsa(Keys.F6))
        d.Ejecuta(Sub() a.Escribe("Codigo", "AVISOS"))
        Assert.Contains(d.Vistos, Function(t) t.Contains("No está autorizado a cambiar esta cuenta"))
        ' Refused, the screen stays empty.
        Assert.Equal("S/I", f.clCab.Estado)
    End Sub
    <Fact>
    Public Sub Permisos_AutorizaAUnUsuarioYExportaAExcel()
        Dim f = a.Abre(Of frmPermisos)()
        a.Escribe("CodigoPermiso", "AP.BANCOS")
        Dim g = f.TsrejAutorizaciones
        Assert.Equal("ADMINISTRADORES", g.Columns("Nombre").Text)
        g.Focus()
        a.Pulsa(Keys.Insert)
        a.Pulsa(Keys.F2)
        a.Elige("Descripcion", "USUARIO")
        ' Enter moves to the next cell, where F2 lists the users.
        a.Pulsa(Keys.Enter)
        a.Pulsa(Keys.F2)
        a.Elige("codigo", "admin")
        ' The check box is set directly on the grid column.
        g.Columns("PermitirConsultas").Value = True
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        ' Only consultation is allowed; modification stays at 0.
        Assert.Equal("1 1 0", Valor("select concat(idUsuarioOGrupo,' ',PermitirConsultas,' ',PermitirModificaciones) from autorizaciones where CodigoPermiso='AP.BANCOS' and Tipo='USUARIO'"))
        Dim Antes = Now.AddSeconds(-1)
        d.Ejecuta(Sub() a.PulsaBoton("tlbExportarAExcel"))
        ' Single fails if more than one workbook was written since Antes, unlike FicheroTemporal,
        ' which takes the newest.
        Dim Libro = IO.Directory.GetFiles(IO.Path.GetTempPath, "*.xlsx").Where(Function(x) IO.File.GetLastWriteTime(x) >= Antes).Single
        Using wb As New ClosedXML.Excel.XLWorkbook(Libro)
            ' The export writes one sheet for groups and one for users.
            Assert.Equal({"Grupos", "Usuarios"}, wb.Worksheets.Select(Function(h) h.Name))
            Assert.Equal("ADMINISTRADOR", wb.Worksheet("Usuarios").Cell(2, 2).GetString)
        End Using
    End Sub

    <Fact>
    Public Sub Plantillas_NuevaConSuFicheroYUnParametro()
        Dim f = a.Abre(Of frmPlantillas)()
        a.Escribe("Codigo", "CARTA1")
        a.Escribe("Descripcion", "CARTA DE PRUEBA")
        d.Ejecuta(Sub() f.btAdjuntar.PerformClick())
        ' Attaching before the template type is chosen is refused.
        Assert.Contains(d.Vistos, Function(t) t.Contains("Antes debe introducir el tipo de plantilla"))
        ' Cleared so the final check counts only texts that appear after the refusal.
        d.Vistos.Clear()
        f.Activate()
        a.Campo("N-E:GrupoPlantilla").Focus()
        ' The first F2 lists the template groups; after that choice, the second lists the file
        ' types.
        a.Pulsa(Keys.F2)
        a.Elige("Descripcion", "CARTAS A ENTIDADES")
        a.Pulsa(Keys.F2)
        a.Elige("Descripcion", "OpenDocument")
        Dim Fichero = IO.Path.Combine(IO.Path.GetTempPath, "plantilla-prueba.odt")
        IO.File.WriteAllText(Fichero, "contenido de la plantilla")
        d.Luego(Sub(m) Dialogos.Fichero(m, Fichero)).Ejecuta(Sub() f.btAdjuntar.PerformClick())
        f.TsrejParametros.Focus()
        a.Pulsa(Keys.Insert)
        a.EscribeEnRejilla(f.TsrejParametros, "Codigo", "FECHACARTA")
        a.Pulsa(Keys.F2)
        a.Elige("Descripcion", "FECHA")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        ' The attached file's text comes back unchanged from the Plantilla column through
        ' convert(... using utf8).
        Assert.Equal("CARTA DE PRUEBA 47 44 contenido de la plantilla", Valor("select concat(Descripcion,' ',idTipo,' ',idGrupo,' ',convert(Plantilla using utf8)) from plantillas where Codigo='CARTA1'"))
        Assert.Equal("FECHACARTA 50", Valor("select concat(p.Codigo,' ',idtipoparametro) from parametrosplantillas p join plantillas using (idplantilla) where plantillas.Codigo='CARTA1'"))
        ' At most one text may follow the refusal.
        Assert.Empty(d.Vistos.Skip(1))
    End Sub
End Class
