''' <summary>
''' Drop-down list of grupos de enumeraciones (gruposenumeraciones), returning grupo; the query and the returned column come from the caller's AnadeVentanas.
''' </summary>
Public Class frmVDDGruposEnum
    Private clven As cablin.clVentana
    Public clcab As cablin.clCabLin
End Class
