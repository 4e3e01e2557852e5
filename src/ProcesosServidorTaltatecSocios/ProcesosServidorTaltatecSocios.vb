Imports MySql.Data.MySqlClient

Namespace Global.ProcesosServidorTaltatecSocios

    ''' <summary>
    ''' Servicio del servidor (ITaltatecSociosNR) que se publica por .NET Remoting. BaseDatos es la
    ''' base de datos con la que trabaja; la fija quien lo aloja antes de registrarlo.
    ''' </summary>
    Public Class ProcesosServidorTaltatecSocios
        Inherits ITaltatecSociosNR.ITaltatecSociosNR

        Public Shared BaseDatos As tsl5.Datos.BBDD

        Friend Shared Function Conexion() As MySqlConnection
            Dim cn As New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(BaseDatos.Servidor, BaseDatos.DataBase, BaseDatos.Usuario, BaseDatos.Password, BaseDatos.Puerto, 60))
            cn.Open()
            Return cn
        End Function

        Public Overrides Function InitializeLifetimeService() As Object
            Return Nothing
        End Function

        Public Overrides Function ObtieneFichero(ByVal idFichero As Integer, ByRef NombreFichero As String) As Byte()
            Using cn As MySqlConnection = Conexion()
                Dim cmd As New MySqlCommand("select Fichero, NombreFichero from ficheros where idFichero=@id", cn)
                cmd.Parameters.AddWithValue("@id", idFichero)
                Using lector As MySqlDataReader = cmd.ExecuteReader
                    If Not lector.Read Then Throw New Exception("No existe el fichero " & idFichero.ToString)
                    NombreFichero = lector("NombreFichero").ToString
                    Return DirectCast(lector("Fichero"), Byte())
                End Using
            End Using
        End Function

    End Class

End Namespace
