' Declares a public class holding two unassigned references, from cablin's clVentana and clCabLin
' types.
Imports cablin


Public Class frmVDDOrganosDirectivos
    Private clven As clVentana
    ''' <summary>
    ''' Public, unlike clven, so code outside this class can set it.
    ''' </summary>
    Public clcab As clCabLin


End Class
