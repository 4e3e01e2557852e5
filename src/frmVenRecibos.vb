' Receipt lookup window. Search text filters the grid through clven, Enter returns the current
' row's CodigoRecibo in clven.sValorRetorno and closes, and Escape just closes.
Imports cablin

Public Class frmVenRecibos
    ''' <summary>
    ''' The caller must assign this before any search or key event, because the handlers use it
    ''' unchecked.
    ''' </summary>
    Public clven As clVentana



    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        ' The search text is matched against five columns, some of them table-qualified.
        clven.Filtrar(New String() {"RazonSocial", "Concepto", "CodigoRecibo", "recibos.CodigoEntidad", "enumeraciones.descripcion"}, sender.text, True)

    End Sub

    Private Sub frmVenRecibos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar

            Case ChrW(Keys.Enter)
                clven.sValorRetorno = TDRejilla.Columns("CodigoRecibo").Value
                Me.Close()

            Case ChrW(Keys.Escape)
                Me.Close()

            Case Else

        End Select

    End Sub
End Class
