''' <summary>
''' Drop-down list of mail accounts (cuentascorreo), returning Codigo; the query and the returned column come from the caller's AnadeVentanas.
''' </summary>
Public Class frmVDDCuentas
    Private clven As cablin.clVentana
    Public clcab As cablin.clCabLin
End Class
