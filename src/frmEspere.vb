''' <summary>
''' Ventana de espera que muestran Esperar y DetenerEspera mientras dura un proceso largo. Al cerrarse
''' devuelve el foco al control que lo tenía al crearla (Windows lo hace solo al terminar el hilo que
''' la muestra; Mono no).
''' </summary>
Public Class frmEspere

    Private ReadOnly Anterior As Control = ControlConFoco()

    Private Shared Function ControlConFoco() As Control
        For Each f As Form In Application.OpenForms
            Dim c As Control = f
            Do While c IsNot Nothing AndAlso Not c.Focused
                c = c.Controls.Cast(Of Control).FirstOrDefault(Function(h) h.ContainsFocus)
            Loop
            If c IsNot Nothing Then Return c
        Next
        Return Nothing
    End Function

    Private Sub frmEspere_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Anterior IsNot Nothing AndAlso Anterior.IsHandleCreated Then Anterior.BeginInvoke(New MethodInvoker(Sub() Anterior.Focus()))
    End Sub

End Class
