' Stand-in for the maker's tsl5 library (not to be had): sending mail (tsl5.Correo.Funciones).
Imports System.Net
Imports System.Net.Mail

Namespace tsl5.Correo

    Public NotInheritable Class Funciones

        ''' <summary>
        ''' Sends a message through an SMTP server. Destinatarios, CC and CCO take several addresses
        ''' separated by ';' or ','; Adjuntos are file paths (or Nothing); Usuario/Password are the
        ''' server login (none when Usuario is ""); SSL starts TLS; HTML sends Cuerpo as HTML.
        ''' </summary>
        Public Shared Sub EnviaCorreo(ServidorSMTP As String, Remitente As String, Destinatarios As String, Asunto As String, Cuerpo As String,
                                      Adjuntos As String(), Usuario As String, Password As String, CC As String, CCO As String,
                                      Puerto As Integer, SSL As Boolean, HTML As Boolean)
            Using m As New MailMessage With {.From = New MailAddress(Remitente), .Subject = Asunto, .Body = Cuerpo, .IsBodyHtml = HTML}
                Dim listas = {m.To, m.CC, m.Bcc}, textos = {Destinatarios, CC, CCO}
                For i = 0 To 2
                    If textos(i) <> "" Then listas(i).Add(textos(i).Replace(";", ","))
                Next
                For Each a In If(Adjuntos, New String() {})
                    m.Attachments.Add(New Attachment(a))
                Next
                Using s As New SmtpClient(ServidorSMTP, Puerto) With {.EnableSsl = SSL}
                    If Usuario <> "" Then s.Credentials = New NetworkCredential(Usuario, Password)
                    s.Send(m)
                End Using
            End Using
        End Sub

    End Class

End Namespace
