''' <summary>
''' Picker window for payment forms. The calling code must set the Friend field clven first. In the
''' grid, Escape closes the window, and Enter writes the current row's idenumeracion to
''' clven.sValorRetorno and then closes.
''' </summary>
Public Class frmVenFormasPago
    Friend clven As cablin.clVentana


    Private Sub frmVenFormasPago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub TDRejilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TDRejilla.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Escape)
                Me.Close()
            Case Chr(Keys.Enter)
                ' Only the Enter path sets a return value.
                clven.sValorRetorno = TDRejilla.Columns("idenumeracion").Value
                Me.Close()
            Case Else
        End Select
    End Sub

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().


    End Sub

End Class
