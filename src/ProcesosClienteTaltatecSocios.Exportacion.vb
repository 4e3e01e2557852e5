Imports ClosedXML.Excel

Partial Public Class ProcesosClienteTaltatecSocios

    ''' <summary>
    ''' Guarda el libro que ha preparado la pantalla (una hoja por tabla) en un fichero .xlsx
    ''' temporal y lo abre con el programa asociado.
    ''' </summary>
    Friend Shared Sub ExportarAExcel(ByVal Libro As XLWorkbook, Optional ByVal Tabla As DataTable = Nothing, Optional ByVal dcn As tsl5.Datos.DatosConexionCliente = Nothing, Optional ByVal dsc As tsl5.Datos.DatosSesionCliente = Nothing)
        Dim Fichero As String = tsl5.Utilidades.ObtieneFicheroAleatorio("xlsx")
        Libro.SaveAs(Fichero)
        Process.Start(Fichero)
    End Sub

End Class
