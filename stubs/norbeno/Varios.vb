' Stand-in for the maker's norbeno library (not to be had): the members it shares with tsl5 (MySQL
' command, temp files, ODT filling), each handing on to the tsl5 one.
Imports MySql.Data.MySqlClient

Namespace norbeno

    Public NotInheritable Class bbdd

        Public Shared Function EjecutaComandoMysql(cn As MySqlConnection, Sql As String, Parametros As Object()) As Integer
            Return tsl5.bbdd.EjecutaComandoMysql(cn, Sql, Parametros)
        End Function

    End Class

    Public NotInheritable Class Informes

        Public Shared Sub RellenaODT(ds As DataSet, Fichero As String, Optional p3 As Boolean = True)
            tsl5.Informes.RellenaODT(ds, Fichero, p3)
        End Sub

    End Class

End Namespace

Namespace norbeno.Utilidades

    Public Module Generales

        Public Function ObtieneFicheroAleatorio(Extension As String) As String
            Return tsl5.Utilidades.ObtieneFicheroAleatorio(Extension)
        End Function

        Public Sub ByteArrayAFichero(Datos As Byte(), Ruta As String, Optional p3 As Boolean = True)
            tsl5.Utilidades.ByteArrayAFichero(Datos, Ruta, p3)
        End Sub

    End Module

End Namespace
