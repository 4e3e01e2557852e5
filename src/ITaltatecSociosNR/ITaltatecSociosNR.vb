Namespace Global.ITaltatecSociosNR

    ''' <summary>
    ''' Servicio del servidor de la asociación, al que el cliente llega por .NET Remoting con
    ''' tsl5.Rutinas.ObtieneObjetoServicioNR. Lo implementa ProcesosServidorTaltatecSocios.
    ''' </summary>
    Public Interface ITaltatecSociosNR

        ''' <summary>Devuelve el contenido del fichero guardado en ficheros y su nombre.</summary>
        Function ObtieneFichero(ByVal idFichero As Integer, ByRef NombreFichero As String) As Byte()

    End Interface

End Namespace
