' Entity classes of the asajasocios data model (see asajasociosEntities.vb): one per table, with the
' columns the plug-in reads or writes through the model.
Namespace Global.BBDDTaltatecSocios

    ''' <summary>
    ''' Its key, idenumeracion, is an Integer listed in Claves, so SaveChanges treats it as the
    ''' auto-increment id. Conjunto reads only these two columns from the table.
    ''' </summary>
    Public Class enumeraciones
        Public Property idenumeracion As Integer
        Public Property Codigo As String
    End Class

    ''' <summary>
    ''' idFichero is the Integer key in Claves, so SaveChanges leaves it out of the INSERT and
    ''' writes the id the database assigned back into this property.
    ''' </summary>
    Public Class ficheros
        Public Property idFichero As Integer
        Public Property Descripcion As String
        Public Property Fecha As Date
        Public Property idTipo As Integer
        Public Property Fichero As Byte()
        Public Property NombreFichero As String
    End Class

    ''' <summary>
    ''' This type has no entry in Claves, so SaveChanges only inserts it. No id is filled in, and
    ''' the object is not tracked for later updates.
    ''' </summary>
    Public Class historicoentidades
        Public Property codigoentidad As String
        Public Property idTipo As Integer
        Public Property Detalle As String
        Public Property Fecha As Date
        Public Property idUsuario As Integer
        Public Property NombreFichero As String
        ''' <summary>
        ''' Nullable columns left as Nothing are written as DBNull, that is, SQL NULL.
        ''' </summary>
        Public Property idFicheroAsociado As Integer?
    End Class

    ''' <summary>
    ''' This type is insert-only, like historicoentidades, because it has no key in Claves.
    ''' </summary>
    Public Class movimientosrecibos
        Public Property CodigoRecibo As String
        Public Property idTipoMovimiento As Integer
        Public Property idenumasociado As Integer?
        Public Property Detalles As String
        Public Property FechaMovimiento As Date
        Public Property FechaValor As Date?
        Public Property Observaciones As String
        Public Property idUsuario As Integer?
        Public Property idFicheroAsociado As Integer?
    End Class

    ''' <summary>
    ''' The key, CodigoRecibo, is a String, so it is never auto-numbered. Updates to the other three
    ''' columns locate the row by the code read from the database.
    ''' </summary>
    Public Class recibos
        Public Property CodigoRecibo As String
        Public Property idUltimoMovimientoEconomico As Integer?
        Public Property FechaUltimoMovimientoEconomico As Date?
        Public Property idUltimoEnumAsociadoEconomico As Integer?
    End Class

End Namespace
