''' <summary>
''' Form whose only behaviour is closing itself when btAceptar is clicked; its Shown handler is
''' empty.
''' </summary>
Public Class frmAlerta

    Private Sub btAceptar_Click(sender As System.Object, e As System.EventArgs) Handles btAceptar.Click

        Me.Close()
    End Sub

    Private Sub frmAlerta_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub
End Class
