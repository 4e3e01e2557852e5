' A drop-down form that only declares two helper fields and adds no handlers or loading logic.
Imports System.Data.SqlClient
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1TrueDBGrid.C1BaseColEditor
Imports System.Windows.Forms
Imports cablin
Imports tsl5.bbdd
Imports IBD = tsl5.bbdd

Public Class frmVDDBancos
    Inherits C1.Win.C1Input.DropDownForm
    Private clven As clVentana
    Public clcab As clCabLin

#Region "Load "
#End Region

End Class
