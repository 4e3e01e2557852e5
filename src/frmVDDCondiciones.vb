''' <summary>
''' Drop-down list of search conditions (condiciones), returning descripcion; the query and the returned column come from the caller's AnadeVentanas.
''' </summary>
Public Class frmVDDCondiciones
    Private clven As cablin.clVentana
    Public clcab As cablin.clCabLin
End Class
