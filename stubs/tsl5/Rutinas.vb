' Stand-in for the maker's tsl5 library (not to be had): the client side of the .NET Remoting service
' (tsl5.Rutinas). A module, as the callers reach its member with only "Imports tsl5".
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp

Namespace tsl5

    Public Module Rutinas

        ''' <summary>
        ''' Proxy of the object published as tcp://Servidor:Puerto/NombreServicio (the caller casts it to the
        ''' service interface). A TCP client channel with the binary formatter is registered once.
        ''' </summary>
        Public Function ObtieneObjetoServicioNR(Servidor As String, Puerto As Integer, NombreServicio As String) As Object
            If ChannelServices.GetChannel("tsl5cliente") Is Nothing Then
                ChannelServices.RegisterChannel(New TcpClientChannel(New Hashtable From {{"name", "tsl5cliente"}}, New BinaryClientFormatterSinkProvider), False)
            End If
            Return Activator.GetObject(GetType(MarshalByRefObject), "tcp://" & Servidor & ":" & Puerto & "/" & NombreServicio)
        End Function

    End Module

End Namespace
