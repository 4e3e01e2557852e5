' Stand-in for the maker's cyvezo library (not to be had): the same helper API as
' cablin.clFuncionesGenericas under another name; each member hands on to the cablin (or tsl5) one.
Imports System.Data.Common
Imports MySql.Data.MySqlClient

Namespace cyvezo

    Public Module clFuncionesGenericas

        Public Function Lee_Registro(bd As MySqlConnection, Tabla As String, Condicion As String, Optional CampoContador As String = "",
                                     Optional Incremento As Integer = 0, Optional Grabar As Boolean = False,
                                     Optional p7 As Boolean = True, Optional p8 As Object = Nothing) As DataRow
            Return cablin.clFuncionesGenericas.Lee_Registro(bd, Tabla, Condicion, CampoContador, Incremento, Grabar, p7, p8)
        End Function

        Public Function LeeRegistroMySQL(bd As MySqlConnection, Tabla As String, Condicion As String, Optional CampoContador As String = "",
                                         Optional Incremento As Integer = 0, Optional Grabar As Boolean = False,
                                         Optional p7 As Boolean = True, Optional p8 As Object = Nothing) As DataRow
            Return cablin.clFuncionesGenericas.Lee_Registro(bd, Tabla, Condicion, CampoContador, Incremento, Grabar, p7, p8)
        End Function

        Public Function EjecutaSqlMySQL(bd As MySqlConnection, Sql As String, Optional p3 As Boolean = False, Optional p4 As Boolean = False) As Integer
            Return cablin.clFuncionesGenericas.EjecutaSqlMySQL(bd, Sql, p3, p4)
        End Function

        Public Sub TSFill(Adaptador As DbDataAdapter, ds As DataSet, Tabla As String, Timeout As Integer)
            cablin.clFuncionesGenericas.TSFill(Adaptador, ds, Tabla, Timeout)
        End Sub

        Public Sub TSFillSchema(Adaptador As DbDataAdapter, ds As DataSet, Tipo As SchemaType, Tabla As String, Timeout As Integer)
            cablin.clFuncionesGenericas.TSFillSchema(Adaptador, ds, Tipo, Tabla, Timeout)
        End Sub

        Public Function Ttag(Tag As Object, Clave As String) As String
            Return cablin.clFuncionesGenericas.Ttag(Tag, Clave)
        End Function

        ''' <summary>The date in words (e.g. "31 de octubre de 2009"); format 0, the only one used, is that.</summary>
        Public Function FechaEnCastellano(Fecha As Date, Optional Formato As Integer = 0) As String
            Return tsl5.Utilidades.FechaEnCastellano(Fecha)
        End Function

    End Module

End Namespace
