''' <summary>
''' Modal dialog that returns OK when btAceptar is clicked, which closes it, and focuses c1Numero
''' once shown.
''' </summary>
Public Class frmNumericInputBox

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btAceptar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmNumericInputBox_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' This is done in Shown because a control cannot take focus before its form is visible.
        c1Numero.Focus()
    End Sub
End Class
