Imports MySql.Data.MySqlClient

Namespace Global.ProcesosServidorTaltatecSocios

    Public Class Procesos

        ''' <summary>
        ''' Campos que las plantillas tienen además de las columnas de los datos: «cabecera.Fecha», la
        ''' fecha del documento en palabras ("31 de octubre de 2009").
        ''' </summary>
        Public Shared Sub PreparaCamposParaODT(ByVal bd As MySqlConnection, ByVal ds As DataSet, ByVal Fecha As Date)
            If Not ds.Tables("cabecera").Columns.Contains("Fecha") Then ds.Tables("cabecera").Columns.Add("Fecha", GetType(String))
            For Each Fila As DataRow In ds.Tables("cabecera").Rows
                Fila("Fecha") = tsl5.Utilidades.FechaEnCastellano(Fecha)
            Next
        End Sub

    End Class

End Namespace
