' Class with only a private clVentana field and a public clCabLin field.
Option Explicit On
Public Class frmVDDTipoHistorial
    Dim clven As cablin.clVentana
    ''' <summary>
    ''' Public, so code outside the class can set or read it.
    ''' </summary>
    Public clcab As cablin.clCabLin
End Class
