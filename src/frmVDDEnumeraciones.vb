''' <summary>Desplegable de las enumeraciones de un grupo; devuelve la descripción.</summary>
Public Class frmVDDEnumeraciones
    Inherits C1.Win.C1Input.DropDownForm

    Public WithEvents TDRejilla As New cablin.TSRejilla With {.Dock = DockStyle.Fill, .AllowUpdate = False, .PropBag = "descripcion|Descripción|260|"}

    Public Sub New()
        ClientSize = New Size(280, 250)
        Controls.Add(TDRejilla)
    End Sub

End Class
