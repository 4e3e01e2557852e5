''' <summary>
''' Lookup window for entities that works through the clVentana in clven, which must be assigned
''' before any key or text event fires. Typing in tbBusqueda filters the grid on thirteen named
''' columns. Escape closes the window, and Enter stores the current row's CodigoEntidad in
''' clven.sValorRetorno before closing.
''' </summary>
Public Class frmVenEntidades
    Public clven As cablin.clVentana

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        ' The search box's current text is sent on every change.
        clven.Filtrar(New String() {"NumeroSocio", "DocumentoIdentidad", "Direccion", "RazonSocial", "Poblacion", "CodigoEntidad", "NombreRepresentante", "ApellidosRepresentante", "DocumentoIdentidadRepresentante", "TlfFijo", "TlfMovil", "email1", "email2"}, sender.text, True)
    End Sub


    Private Sub frmVenEntidades_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Escape)
                Me.Close()
            ' Chr(13) is the carriage return that the Enter key produces.
            Case Chr(13)
                ' Takes the value from the grid's current row; Escape leaves sValorRetorno
                ' unchanged.
                clven.sValorRetorno = TDRejilla.Columns("CodigoEntidad").Value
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
