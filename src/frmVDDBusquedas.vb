''' <summary>
''' Drop-down list of saved searches (busquedas), returning NumeroBusqueda; the query and the returned column come from the caller's AnadeVentanas.
''' </summary>
Public Class frmVDDBusquedas
    Private clven As cablin.clVentana
    Public clcab As cablin.clCabLin
End Class
