Imports ProcesosClienteTaltatecSocios

''' <summary>The rules the reference screens rest on: the framework's permissions, required fields and closing
''' as the screens use them, and the screens' own checks.</summary>
Public Class ReglasReferencia
    Implements IDisposable

    Private ReadOnly a As New Anfitrion
    Private ReadOnly d As New Dialogos

    Public Sub New()
        ReiniciaBaseDatos()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dsc.idUsuario = 1
        a.Dispose()
    End Sub

    <Fact>
    Public Sub Permisos_SinConsultarNoSeAbreYSinModificarNoSeGuarda()
        Ejecuta("insert into gruposusuarios (idGrupo, Descripcion, idGrupoMenu) values (2, 'CONSULTA', 1);
                 insert into usuarios (idUsuarios, Usuario, Nombre, idGrupo, idGrupoBD) values (2, 'consulta', 'CONSULTA', 2, 2);
                 insert into autorizaciones (CodigoPermiso, Tipo, idUsuarioOGrupo, PermitirConsultas) values ('AP.BANCOS', 'USUARIO', 2, 1)")
        dsc.idUsuario = 2
        Dim c As frmCuotas = Nothing
        d.Ejecuta(Sub() c = a.Abre(Of frmCuotas)())
        Assert.Contains(d.Vistos, Function(t) t.Contains("No tiene permiso para acceder"))
        Assert.True(c.IsDisposed)
        Dim f = a.Abre(Of frmBancos)()
        a.Escribe("Codigo", "0049")
        a.Escribe("Nombre", "OTRO NOMBRE")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Contains(d.Vistos, Function(t) t.Contains("No tiene permiso para modificar"))
        Assert.Equal("BANCO SANTANDER", Valor("select Nombre from bancos where Codigo='0049'"))
    End Sub

    <Fact>
    Public Sub CampoObligatorio_SinNombreNoSeGuarda()
        Dim f = a.Abre(Of frmBancos)()
        a.Escribe("Codigo", "9999")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Contains(d.Vistos, Function(t) t.Contains("Debe indicar Nombre"))
        Assert.Equal("NUEVO", f.clCab.Estado)
        Assert.Equal(0L, Valor("select count(*) from bancos where Codigo='9999'"))
    End Sub

    <Fact>
    Public Sub F8_SoloPreguntaConCambiosSinGuardar()
        Dim f = a.Abre(Of frmBancos)()
        a.Escribe("Codigo", "0049")
        a.Campo("Nombre").Text = "CAMBIADO"
        d.Luego(Sub(m) Dialogos.Pulsa(m, "No")).Ejecuta(Sub() a.Pulsa(Keys.F8))
        Assert.Single(d.Vistos)
        Assert.False(f.IsDisposed)
        Assert.Equal("CAMBIADO", a.Campo("Nombre").Text)
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        d.Ejecuta(Sub() a.Pulsa(Keys.F8))
        Assert.Single(d.Vistos)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub Enumeraciones_CodigoYaPrefijadoSeRespetaYUnGrupoOcultoNoSeGuarda()
        Dim f = a.Abre(Of frmEnumeraciones)()
        a.Escribe("grupo", "SERR")
        f.TsrejParametros.Focus()
        a.Pulsa(Keys.Insert)
        a.EscribeEnRejilla(f.TsrejParametros, "Codigo", "SERR.OTRA")
        a.EscribeEnRejilla(f.TsrejParametros, "Descripcion", "OTRA SERIE")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Equal(1L, Valor("select count(*) from enumeraciones where Codigo='SERR.OTRA'"))
        d.Ejecuta(Sub() a.Pulsa(Keys.F6))
        a.Escribe("grupo", "TIPAUT")
        a.Escribe("Descripcion", "CAMBIADO")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Contains(d.Vistos, Function(t) t.Contains("No se puede cambiar este grupo."))
        Assert.Equal("TIPOS DE AUTORIZACION", Valor("select Descripcion from gruposenumeraciones where grupo='TIPAUT'"))
    End Sub

    <Fact>
    Public Sub Usuarios_LaRepeticionDebeCoincidirYSinContrasenaSeConservaLaAnterior()
        Dim Anterior = Valor("select SHA1Passwd from usuarios where Usuario='admin'")
        Dim f = a.Abre(Of frmUsuarios)()
        a.Escribe("Usuario", "admin")
        a.Escribe("N-E:Contraseña", "nueva")
        a.Escribe("N-E:RepContraseña", "otra")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Contains(d.Vistos, Function(t) t.Contains("Contraseña no coincide con su repetición"))
        a.Escribe("N-E:Contraseña", "")
        a.Escribe("N-E:RepContraseña", "")
        a.Escribe("Nombre", "ADMINISTRADORA")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Equal("ADMINISTRADORA", Valor("select Nombre from usuarios where Usuario='admin'"))
        Assert.Equal(Anterior, Valor("select SHA1Passwd from usuarios where Usuario='admin'"))
    End Sub
End Class
