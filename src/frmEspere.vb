''' <summary>
''' Ventana de espera que muestran Esperar y DetenerEspera mientras dura un proceso largo.
''' </summary>
Public Class frmEspere

End Class
