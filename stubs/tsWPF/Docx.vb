' Stand-in for the maker's tsWPF library (not to be had): filling a DOCX template (tsWPF.Utilidades.Docx).
' Field convention: the one of tsl5.Informes (see the top of stubs/tsl5/Informes.vb): «Campo» or
' «Tabla.Campo», replaced by the value in the first row of the table passed. Fields are found per
' paragraph, so Word splitting one into several runs does no harm; a paragraph holding a field takes
' the format of its first run.
Imports System.IO
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Wordprocessing

Namespace tsWPF.Utilidades

    Public NotInheritable Class Docx

        ''' <summary>
        ''' The template (DOCX bytes) with its fields filled from Datos, in the body, headers and footers.
        ''' The last two arguments are passed (False, 1000) but their meaning can't be read from the caller,
        ''' so they are accepted and not used.
        ''' </summary>
        Public Shared Function CombinaDocx(Datos As DataTable, Plantilla As Byte(), p3 As Boolean, p4 As Integer) As Byte()
            Dim ms As New MemoryStream
            ms.Write(Plantilla, 0, Plantilla.Length)
            Using doc = WordprocessingDocument.Open(ms, True)
                Dim partes As New List(Of OpenXmlPart) From {doc.MainDocumentPart}
                partes.AddRange(doc.MainDocumentPart.HeaderParts)
                partes.AddRange(doc.MainDocumentPart.FooterParts)
                For Each parte In partes
                    For Each p In parte.RootElement.Descendants(Of Paragraph)()
                        Dim textos = p.Descendants(Of Text)().ToList
                        Dim todo = String.Concat(textos.Select(Function(t) t.Text))
                        Dim nuevo = tsl5.Informes.RellenaCampos(todo, {Datos}, False)
                        If nuevo = todo Then Continue For
                        textos(0).Text = nuevo
                        textos(0).Space = DocumentFormat.OpenXml.SpaceProcessingModeValues.Preserve
                        For Each t In textos.Skip(1)
                            t.Text = ""
                        Next
                    Next
                Next
            End Using
            Return ms.ToArray
        End Function

    End Class

End Namespace
