''' <summary>
''' Class holding a private clVentana field and a public clCabLin field, with no methods.
''' </summary>
Public Class frmVDDTipoDI
    Dim clven As cablin.clVentana
    Public clcab As cablin.clCabLin

End Class
