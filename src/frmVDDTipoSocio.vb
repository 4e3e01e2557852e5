''' <summary>
''' Drop-down form showing member types in TDRejilla for selection.
''' </summary>
Public Class frmVDDTipoSocio

    ''[ 5 ] Referido a la ventana
    Private clven As cablin.clVentana

    Public clcab As cablin.clCabLin


    ''[7] Referido a Ejecucion de Codigo
    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

End Class
