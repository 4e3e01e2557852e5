Namespace Global.ITaltatecSociosNR

    ''' <summary>
    ''' Servicio del servidor de la asociación, al que el cliente llega por .NET Remoting con
    ''' tsl5.Rutinas.ObtieneObjetoServicioNR. Es una clase (frmSocios.vb la importa) que implementa
    ''' ProcesosServidorTaltatecSocios.
    ''' </summary>
    Public MustInherit Class ITaltatecSociosNR
        Inherits MarshalByRefObject

        ''' <summary>Devuelve el contenido del fichero guardado en ficheros y su nombre.</summary>
        Public MustOverride Function ObtieneFichero(ByVal idFichero As Integer, ByRef NombreFichero As String) As Byte()

    End Class

End Namespace
