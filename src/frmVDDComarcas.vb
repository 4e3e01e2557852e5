''' <summary>
''' Drop-down picker for comarcas. The code becomes the drop-down's value; in the search panels the
''' name also goes into the caller's tbComarca.
''' </summary>
Public Class frmVDDComarcas

    Private clven As cablin.clVentana
    Public clcab As cablin.clCabLin

    Private Sub TDRejilla_RetornaValorManual(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Columnas As C1.Win.C1TrueDBGrid.C1DataColumnCollection, ByRef ValorRetorno As Object) Handles TDRejilla.RetornaValorManual
        If Columnas("CodigoComarca").Value.ToString = "" Then Exit Sub
        ValorRetorno = Columnas("CodigoComarca").Value
        Dim Panel As Object = OwnerControl.Parent
        If TypeOf Panel Is ucDOMICILIOS OrElse TypeOf Panel Is ucFINCAS OrElse TypeOf Panel Is ucORGANOSDIRECTIVOS Then Panel.tbComarca.Text = Columnas("Nombre").Value
    End Sub
End Class
