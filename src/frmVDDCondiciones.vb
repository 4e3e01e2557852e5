''' <summary>Desplegable de las condiciones de búsqueda (tabla condiciones) de frmSelecEntidades.</summary>
Public Class frmVDDCondiciones
    Inherits C1.Win.C1Input.DropDownForm

    Public WithEvents TDRejilla As New cablin.TSRejilla With {.Dock = DockStyle.Fill, .AllowUpdate = False, .PropBag = "descripcion|Condición|220|"}

    Public Sub New()
        ClientSize = New Size(240, 220)
        Controls.Add(TDRejilla)
    End Sub

End Class
