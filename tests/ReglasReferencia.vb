Imports ProcesosClienteTaltatecSocios

''' <summary>The reference screens' own checks.</summary>
Public Class ReglasReferencia
    Implements IDisposable

    Private ReadOnly a As New Anfitrion
    Private ReadOnly d As New Dialogos

    Public Sub New()
        ReiniciaBaseDatos()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        a.Dispose()
    End Sub

    <Fact>
    Public Sub Enumeraciones_CodigoYaPrefijadoSeRespetaYUnGrupoOcultoNoSeGuarda()
        Dim f = a.Abre(Of frmEnumeraciones)()
        ' In group SERR a code typed with the "SERR." prefix already on it is saved as typed, so
        ' exactly one row has that code.
        a.Escribe("grupo", "SERR")
        f.TsrejParametros.Focus()
        a.Pulsa(Keys.Insert)
        a.EscribeEnRejilla(f.TsrejParametros, "Codigo", "SERR.OTRA")
        a.EscribeEnRejilla(f.TsrejParametros, "Descripcion", "OTRA SERIE")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Equal(1L, Valor("select count(*) from enumeraciones where Codigo='SERR.OTRA'"))
        d.Ejecuta(Sub() a.Pulsa(Keys.F6))
        ' TIPAUT is a group the screen will not change: F1 shows the refusal and the stored
        ' description keeps its old value.
        a.Escribe("grupo", "TIPAUT")
        a.Escribe("Descripcion", "CAMBIADO")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Contains(d.Vistos, Function(t) t.Contains("No se puede cambiar este grupo."))
        Assert.Equal("TIPOS DE AUTORIZACION", Valor("select Descripcion from gruposenumeraciones where grupo='TIPAUT'"))
    End Sub

    <Fact>
    Public Sub Usuarios_LaRepeticionDebeCoincidirYSinContrasenaSeConservaLaAnterior()
        ' The stored hash is read before anything is typed so the last assert can prove a save
        ' with both password boxes empty left it as it was.
        Dim Anterior = Valor("select SHA1Passwd from usuarios where Usuario='admin'")
        Dim f = a.Abre(Of frmUsuarios)()
        a.Escribe("Usuario", "admin")
        a.Escribe("N-E:Contraseña", "nueva")
        a.Escribe("N-E:RepContraseña", "otra")
        ' Different text in the password and its repetition makes F1 refuse to save and show the
        ' mismatch message.
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Contains(d.Vistos, Function(t) t.Contains("Contraseña no coincide con su repetición"))
        ' Emptying both boxes means no password change, so this save updates only the name.
        a.Escribe("N-E:Contraseña", "")
        a.Escribe("N-E:RepContraseña", "")
        a.Escribe("Nombre", "ADMINISTRADORA")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Equal("ADMINISTRADORA", Valor("select Nombre from usuarios where Usuario='admin'"))
        Assert.Equal(Anterior, Valor("select SHA1Passwd from usuarios where Usuario='admin'"))
    End Sub
End Class
