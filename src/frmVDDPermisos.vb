' Declares a class with a private clVentana field and a public clCabLin field.
Option Strict On
Option Explicit On

Public Class frmVDDPermisos
    Dim clven As cablin.clVentana
    Public clcab As cablin.clCabLin
End Class
