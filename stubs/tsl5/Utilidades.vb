' Stand-in for the maker's tsl5 library (not to be had): its file, date and hash utilities
' (tsl5.Utilidades, tsl5.Ficheros, tsl5.crypt). Utilidades is a namespace holding a module, so that
' "Utilidades.X" stays unambiguous in files that import tsl5 beside another library's Utilidades.
Imports System.Globalization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace tsl5.Utilidades

    Public Module Generales

        ''' <summary>A new, unused file path in the temp folder with the given extension ("pdf" or ".pdf"); the file is not created.</summary>
        Public Function ObtieneFicheroAleatorio(Extension As String) As String
            Dim ext = Convert.ToString(Extension).TrimStart("."c)
            Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & If(ext = "", "", "." & ext))
        End Function

        ''' <summary>
        ''' Writes the bytes to Ruta, replacing any file there. The callers pass True and False as third
        ''' argument with no visible difference in what they expect, so it is accepted and not used.
        ''' </summary>
        Public Sub ByteArrayAFichero(Datos As Byte(), Ruta As String, Optional p3 As Boolean = True)
            File.WriteAllBytes(Ruta, Datos)
        End Sub

        ''' <summary>The date in Spanish words, e.g. "31 de octubre de 2009".</summary>
        Public Function FechaEnCastellano(Fecha As Date) As String
            Return Fecha.ToString("d 'de' MMMM 'de' yyyy", New CultureInfo("es-ES"))
        End Function

    End Module

End Namespace

Namespace tsl5

    Public NotInheritable Class Ficheros

        Public Shared Sub ByteArrayAFichero(Datos As Byte(), Ruta As String, Optional p3 As Boolean = True)
            Utilidades.ByteArrayAFichero(Datos, Ruta, p3)
        End Sub

    End Class

    Public NotInheritable Class crypt

        ''' <summary>SHA-1 of the text's UTF-8 bytes as 40 lower-case hex digits (what MySQL's SHA1() gives).</summary>
        Public Shared Function SHA1(Texto As String) As String
            Return SHA1(Encoding.UTF8.GetBytes(Texto))
        End Function

        Public Shared Function SHA1(Datos As Byte()) As String
            Using h = Security.Cryptography.SHA1.Create()
                Return String.Concat(h.ComputeHash(Datos).Select(Function(b) b.ToString("x2")))
            End Using
        End Function

    End Class

End Namespace
