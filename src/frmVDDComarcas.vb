''' <summary>Desplegable de comarcas: devuelve el código y deja el nombre en el tbComarca del panel que la pide, si lo tiene.</summary>
Public Class frmVDDComarcas
    Inherits C1.Win.C1Input.DropDownForm

    Public WithEvents TDRejilla As New cablin.TSRejilla With {.Dock = DockStyle.Fill, .AllowUpdate = False, .PropBag = "CodigoComarca|Código|70|" & vbLf & "Nombre|Comarca|200|" & vbLf & "Provincia|Provincia|130|"}

    Public Sub New()
        ClientSize = New Size(420, 250)
        Controls.Add(TDRejilla)
    End Sub

    Private Sub TDRejilla_RetornaValorManual(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Columnas As C1.Win.C1TrueDBGrid.C1DataColumnCollection, ByRef ValorRetorno As Object) Handles TDRejilla.RetornaValorManual
        ValorRetorno = Columnas("CodigoComarca").Value
        Dim tb = OwnerControl.Parent.Controls("tbComarca")
        If tb IsNot Nothing Then tb.Text = Columnas("Nombre").Value.ToString
    End Sub
End Class
