Imports MySql.Data.MySqlClient

Namespace Global.ProcesosServidorTaltatecSocios

    Public Class Procesos

        ''' <summary>
        ''' Campos que las plantillas tienen además de las columnas de los datos: «cabecera.Fecha», la
        ''' fecha del documento en palabras ("31 de octubre de 2009"), y para una entidad sus totales
        ''' «cabecera.TotalFincas», «cabecera.NumeroRecibosPendientes» y «cabecera.TotalRecibosPendientes».
        ''' </summary>
        Public Shared Sub PreparaCamposParaODT(ByVal bd As MySqlConnection, ByVal ds As DataSet, ByVal Fecha As Date)
            If Not ds.Tables("cabecera").Columns.Contains("Fecha") Then ds.Tables("cabecera").Columns.Add("Fecha", GetType(String))
            For Each Fila As DataRow In ds.Tables("cabecera").Rows
                Fila("Fecha") = tsl5.Utilidades.FechaEnCastellano(Fecha)
            Next
            ' Una entidad que se imprime sola (frmVenImpresosEntidades) no trae los totales que la búsqueda
            ' da a sus filas (frmSelecEntidades): sus hectáreas y sus recibos pendientes (sin FechaPago).
            Dim t = ds.Tables("cabecera")
            If Not t.Columns.Contains("CodigoEntidad") OrElse t.Columns.Contains("NumeroRecibosPendientes") Then Exit Sub
            For Each Campo In {"TotalFincas", "NumeroRecibosPendientes", "TotalRecibosPendientes"}
                If Not t.Columns.Contains(Campo) Then t.Columns.Add(Campo, GetType(Double))
            Next
            For Each Fila As DataRow In t.Rows
                Dim cmd As New MySqlCommand("select (select coalesce(sum(TotalHas), 0) from fincas where CodigoEntidad=@Codigo), " &
                    "count(*), coalesce(sum(Importe), 0) from recibos where CodigoEntidad=@Codigo and FechaPago is null", bd)
                cmd.Parameters.AddWithValue("@Codigo", Fila("CodigoEntidad"))
                Using Lector As MySqlDataReader = cmd.ExecuteReader
                    Lector.Read()
                    Fila("TotalFincas") = Lector.GetDouble(0)
                    Fila("NumeroRecibosPendientes") = Lector.GetDouble(1)
                    Fila("TotalRecibosPendientes") = Lector.GetDouble(2)
                End Using
            Next
        End Sub

    End Class

End Namespace
