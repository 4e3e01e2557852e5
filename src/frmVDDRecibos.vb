' Drop-down form around the TDRejilla grid: each edit of tbBusqueda hands the box's text and a
' fixed column list to clven.Filtrar.
Imports C1.Win.C1TrueDBGrid
Public Class frmVDDRecibos
    Inherits C1.Win.C1Input.DropDownForm

    Public clven As cablin.clVentana
    Public clcab As cablin.clCabLin


    Private Sub frmVDDRecibos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TDRejilla.ErrorImage = Nothing
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        ' clven must be assigned before the box is edited, or this call throws; sender.text is
        ' read late-bound.
        Me.clven.Filtrar(New String() {"recibos.RazonSocial", "Concepto", "CodigoRecibo", "recibos.CodigoEntidad", "enumeraciones.descripcion"}, sender.text, True)
    End Sub

End Class
