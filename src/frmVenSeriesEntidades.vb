' Series picker. Enter or Escape in the grid closes the window, and Enter first stores the current
' row's serie value in clven.sValorRetorno for the caller.
Imports cablin
Public Class frmVenSeriesEntidades

    Public clven As cablin.clVentana

    Private Sub TDRejilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TDRejilla.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Escape)
                Me.Close()
            Case ChrW(Keys.Enter)
                clven.sValorRetorno = TDRejilla.Columns("serie").Value
                Me.Close()
            Case Else

        End Select
    End Sub

End Class
