''' <summary>Desplegable de las cuentas de correo (tabla cuentascorreo).</summary>
Public Class frmVDDCuentas
    Inherits C1.Win.C1Input.DropDownForm

    Public WithEvents TDRejilla As New cablin.TSRejilla With {.Dock = DockStyle.Fill, .AllowUpdate = False, .PropBag = "Codigo|Cuenta|120|" & vbLf & "Remitente|Remitente|220|"}

    Public Sub New()
        ClientSize = New Size(360, 200)
        Controls.Add(TDRejilla)
    End Sub

End Class
