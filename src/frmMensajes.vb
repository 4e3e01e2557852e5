''' <summary>
''' Shows a message dialog that takes its settings from shared fields, which callers set before
''' opening it. On load, the form copies the title, two message texts and the button set from those
''' fields. Button clicks record a result and close the form, and the closed handler passes that
''' result on as its DialogResult. An extra button raises a shared event and does not close the
''' form.
''' </summary>
Public Class frmMensajes
    '
    Friend Shared sTitulo, sMensaje1, sMensaje2 As String
    Friend Shared Botones As MsgBoxStyle
    '
    Dim Resultado As DialogResult = DialogResult.No


    Private Sub BotonSi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotonSi.Click
        '
        Resultado = DialogResult.Yes
        Me.Close()
        '
    End Sub

    Private Sub BotonNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotonNo.Click
        Resultado = DialogResult.No
        Me.Close()
    End Sub

    Private Sub frmMensaje_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = sTitulo
        '
        Me.Mensaje1.Text = sMensaje1
        Me.Mensaje2.Text = sMensaje2
        '
        Select Case Botones
            Case MsgBoxStyle.OkOnly
                BotonOk.Visible = True
                BotonNo.Visible = False
                BotonSi.Visible = False
            Case MsgBoxStyle.YesNo
                BotonOk.Visible = False
                BotonNo.Visible = True
                BotonSi.Visible = True
        End Select
        '
    End Sub

    Private Sub frmMensaje_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.DialogResult = Resultado
    End Sub

    Private Sub BotonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotonOk.Click
        Me.Close()
    End Sub

    Private Sub Mensaje1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles Mensaje1.LinkClicked
        ' Opens the clicked link text with the system's default handler.
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub

    Private Sub BotonAdicional_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotonAdicional.Click
        RaiseEvent BotonAdicionalPulsado()
    End Sub

    ''' <summary>
    ''' Being Shared, handlers attached once receive clicks from every instance.
    ''' </summary>
    Friend Shared Event BotonAdicionalPulsado()


End Class
