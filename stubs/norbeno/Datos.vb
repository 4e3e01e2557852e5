' Stand-in for the maker's norbeno library (not to be had): the connection data of one database.
' tsl5.Datos.BBDD inherits it, so one class serves both names.
Namespace norbeno.Datos

    <Serializable>
    Public Class BBDD
        Public Servidor As String = ""
        Public DataBase As String = ""
        Public Usuario As String = ""
        Public Password As String = ""
        Public Puerto As Integer = 3306
    End Class

End Namespace
