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

        ''' <summary>
        ''' Para las entidades de Datos.Tables("entidades"): envía los correos (Tipo "CORREOSELECTRONICOS")
        ''' o rellena la plantilla para cada una (Tipo "CARTAS" o "INFORME"). Documento es el documento de
        ''' todas las cartas; devuelve un resumen, y un fallo va en Excepcion.
        ''' </summary>
        Public MustOverride Function GeneraInformesCartasEmailsEntidades(ByVal idUsuario As Integer, ByVal Tipo As String, ByVal CodigoPlantilla As String, ByVal CuentaRemitente As String,
            ByVal Asunto As String, ByVal Cuerpo As String, ByVal Adjuntos As Byte()(), ByVal NombresAdjuntos As String(), ByVal GenerarCartasSinEmail As Boolean,
            ByVal FormatoPDF As Boolean, ByVal Fecha As Date, ByVal Datos As DataSet, ByRef Documento As Byte(), ByRef Excepcion As Exception) As String

        ''' <summary>
        ''' Un PDF con las cartas de los recibos de Datos.Tables("recibos") marcados ComPorCorreoOrdinario, y
        ''' la carta por correo (desde la cuenta del usuario) a los marcados ComPorEmail, con la plantilla de descripción Modelo.
        ''' </summary>
        Public MustOverride Function GeneraCartaDeRecibos(ByVal idUsuario As Integer, ByVal Modelo As String, ByVal Fecha As Date, ByVal Asunto As String,
            ByVal Datos As DataSet, ByRef Documento As Byte(), ByRef Excepcion As Exception) As String

    End Class

End Namespace
