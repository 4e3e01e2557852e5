''' <summary>
''' Drop-down form showing user groups in TDRejilla for selection.
''' </summary>
Public Class frmVDDUsuarios

    ''[7] Referido a Ejecucion de Codigo
    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

End Class
