' Declares a public class with the same two unassigned clVentana and clCabLin fields.
Imports cablin


Public Class frmVDDPeriodo
    Private clven As clVentana
    Public clcab As clCabLin

End Class
