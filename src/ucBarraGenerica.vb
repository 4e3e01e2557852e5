''' <summary>
''' Re-raises the inner toolbar's button clicks as this control's own ButtonClick event, passing the
''' original sender and arguments to the host.
''' </summary>
Public Class ucBarraGenerica
    Public Event ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)

    Private Sub tbGenerico_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbGenerico.ButtonClick
        Try
            ' Exceptions thrown by the host's handlers are caught here and shown as a warning box
            ' instead of propagating.
            RaiseEvent ButtonClick(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error tbGenerico_ButtonClick")
        End Try
    End Sub

End Class
