''' <summary>
''' Lookup grid for enumerations. Escape closes the form without a value, while Enter stores the
''' selected row's idenumeracion, as a string, in clven.sValorRetorno for the caller and then
''' closes.
''' </summary>
Public Class frmVenenumeraciones

    Friend clven As cablin.clVentana

    Private Sub frmVenenumeraciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub TDRejilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TDRejilla.KeyPress

        If e.KeyChar = Chr(27) Then
            Me.Close()

        ElseIf e.KeyChar = Chr(13) Then
            clven.sValorRetorno = CType(TDRejilla.Columns("idenumeracion").Value, String)
            Me.Close()
        End If
    End Sub

End Class
