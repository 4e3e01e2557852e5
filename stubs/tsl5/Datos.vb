' Stand-in for the maker's tsl5 library (not to be had): the configuration, connection and session
' data the host hands to every form and procedure of the plug-in.
Namespace tsl5.Datos

    <Serializable>
    Public Class BBDD
        Inherits norbeno.Datos.BBDD

        ' Files that import both tsl5 and tsl5.Datos and call "bbdd.X" reach these (see stubs/tsl5/bbdd.vb).
        Public Shared Function GeneraConnectionStringMySQL(Servidor As String, BaseDatos As String, Usuario As String, Password As String,
                                                           Puerto As Integer, Timeout As Integer) As String
            Return Global.tsl5.bbdd.GeneraConnectionStringMySQL(Servidor, BaseDatos, Usuario, Password, Puerto, Timeout)
        End Function

        Public Shared Function FechaMySQL(Fecha As Date) As String
            Return Global.tsl5.bbdd.FechaMySQL(Fecha)
        End Function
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
