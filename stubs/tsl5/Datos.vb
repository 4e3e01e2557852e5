' Stand-in for the maker's tsl5 library (not to be had): the configuration, connection and session
' data the host hands to every form and procedure of the plug-in.
Namespace tsl5.Datos

    <Serializable>
    Public Class BBDD
        Inherits norbeno.Datos.BBDD
    End Class

    <Serializable>
    Public Class DatosConexionCliente
        Public BasesDatos As New List(Of BBDD)
    End Class

    <Serializable>
    Public Class ServidorAplicaciones
        Public Servidor As String = "127.0.0.1"
        Public Puerto As Integer
    End Class

    <Serializable>
    Public Class ConstantesAplicacion
        Public NombreServicio As String = ""
        Public RutaTmp As String = ""
    End Class

    <Serializable>
    Public Class DatosConfiguracionCliente
        Public ServidorActivo As New ServidorAplicaciones
        Public ConstantesCliente As New ConstantesAplicacion
    End Class

    <Serializable>
    Public Class DatosSesionCliente
        Public idUsuario As Integer
    End Class

End Namespace
