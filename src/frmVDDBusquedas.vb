''' <summary>Desplegable de las búsquedas guardadas (tabla busquedas) de frmSelecEntidades.</summary>
Public Class frmVDDBusquedas
    Inherits C1.Win.C1Input.DropDownForm

    Public WithEvents TDRejilla As New cablin.TSRejilla With {.Dock = DockStyle.Fill, .AllowUpdate = False, .PropBag = "NumeroBusqueda|Número|80|" & vbLf & "Descripcion|Descripción|320|"}

    Public Sub New()
        ClientSize = New Size(420, 250)
        Controls.Add(TDRejilla)
    End Sub

End Class
