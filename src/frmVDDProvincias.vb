' Acts as a province picker inside a grid drop-down: choosing a row returns the province code as
' the value and shows the province name in the tbProvincia box of the user control that owns the
' drop-down. A search box filters the list by name and is cleared whenever the form is shown.
Imports System.Data.SqlClient
Imports C1.Win.C1TrueDBGrid

Public Class frmVDDProvincias

    Public clven As cablin.clVentana
    Public clcab As cablin.clCabLin
    Private Sub TDRejilla_RetornaValorManual(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Columnas As C1.Win.C1TrueDBGrid.C1DataColumnCollection, ByRef ValorRetorno As Object) Handles TDRejilla.RetornaValorManual
        Try

            If Columnas("CodigoProvincia").Value.ToString <> "" Then
                ' Matches the parent's exact runtime type, so a subclass of these controls matches
                ' none. An unmatched parent gets no value and no name.
                If OwnerControl.Parent.GetType Is GetType(ucDOMICILIOS) Then
                    Dim _formulario As ucDOMICILIOS = OwnerControl.Parent
                    clcab = _formulario.clCab
                    ValorRetorno = Columnas("CodigoProvincia").Value
                    _formulario.tbProvincia.Text = Columnas("Nombre").Value
                ElseIf OwnerControl.Parent.GetType Is GetType(ucFINCAS) Then
                    Dim _formulario As ucFINCAS = OwnerControl.Parent
                    clcab = _formulario.clCab
                    ValorRetorno = Columnas("CodigoProvincia").Value
                    _formulario.tbProvincia.Text = Columnas("Nombre").Value
                ElseIf OwnerControl.Parent.GetType Is GetType(ucORGANOSDIRECTIVOS) Then
                    Dim _formulario As ucORGANOSDIRECTIVOS = OwnerControl.Parent
                    clcab = _formulario.clCab
                    ValorRetorno = Columnas("CodigoProvincia").Value
                    _formulario.tbProvincia.Text = Columnas("Nombre").Value
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        clven.Filtrar(New String() {"Nombre"}, sender.text, True)
    End Sub

    Private Sub frmVDDProvincias_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Clearing a non-empty box raises TextChanged and filters the list again with empty text.
        tbBusqueda.Text = ""
    End Sub
End Class
