' Drop-down form around the TDRejilla grid: each change to tbBusqueda passes the box's text and
' nine column names to clven.Filtrar, so the caller must set clven before the box is edited.
Imports C1.Win.C1TrueDBGrid
Public Class frmVDDSocios
    Inherits C1.Win.C1Input.DropDownForm

    Public clven As cablin.clVentana
    Public clcab As cablin.clCabLin

    Private Sub frmVDDSocios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TDRejilla.ErrorImage = Nothing
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        ' Unlike frmVDDRecibos, these column names carry no table prefix; sender.text is read
        ' late-bound.
        Me.clven.Filtrar(New String() {"NumeroSocio", "DocumentoIdentidad", "Direccion", "RazonSocial", "Poblacion", "CodigoEntidad", "NombreRepresentante", "ApellidosRepresentante", "DocumentoIdentidadRepresentante"}, sender.text, True)
    End Sub

    Private Sub frmVDDSocios_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub
End Class
