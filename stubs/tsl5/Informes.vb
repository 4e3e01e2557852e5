' Stand-in for the maker's tsl5 library (not to be had): filling document templates (tsl5.Informes).
'
' Template field convention (shared with tsWPF.Utilidades.Docx.CombinaDocx):
'   «Tabla.Campo»   is replaced by column Campo of the first row of the DataTable named Tabla
'                   (e.g. «cabecera.RazonSocial», «T1.Importe»);
'   «Campo»         is the same for the first table (for RellenaODT the DataSet's first table,
'                   "cabecera" in the callers; for CombinaDocx the table passed).
' Names are case-insensitive. A table without rows gives "" for its fields; a field naming no known
' table or column is left as written. Dates print as dd/MM/yyyy (plus HH:mm when they carry a time),
' numbers in Spanish format, nulls as "". A field must be typed in one go, in one format, so that
' its text is not split (in an ODT it must sit inside one text run).
Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports System.Security
Imports System.Text
Imports System.Text.RegularExpressions

Namespace tsl5

    Public NotInheritable Class Informes

        ''' <summary>
        ''' Fills the fields of the ODT file at Fichero in place (content.xml and styles.xml, the latter for
        ''' headers and footers) from ds. The third argument is passed as True by every caller; its meaning
        ''' can't be read from them, so it is accepted and not used.
        ''' </summary>
        Public Shared Sub RellenaODT(ds As DataSet, Fichero As String, Optional p3 As Boolean = True)
            Dim tablas = ds.Tables.Cast(Of DataTable).ToList
            Using zip As New ZipArchive(New FileStream(Fichero, FileMode.Open), ZipArchiveMode.Update)
                For Each nombre In {"content.xml", "styles.xml"}
                    Dim entrada = zip.GetEntry(nombre)
                    If entrada Is Nothing Then Continue For
                    Dim xml As String
                    Using r As New StreamReader(entrada.Open)
                        xml = r.ReadToEnd
                    End Using
                    entrada.Delete()
                    Using w As New StreamWriter(zip.CreateEntry(nombre).Open, New UTF8Encoding(False))
                        w.Write(RellenaCampos(xml, tablas, True))
                    End Using
                Next
            End Using
        End Sub

        ''' <summary>Replaces the «...» fields of Texto (see the top of the file); EnXml escapes the values for XML text.</summary>
        Friend Shared Function RellenaCampos(Texto As String, Tablas As IList(Of DataTable), EnXml As Boolean) As String
            Return Regex.Replace(Texto, "«([^«»<>]+)»",
                Function(m)
                    Dim campo = m.Groups(1).Value.Trim
                    Dim tabla = Tablas(0)
                    Dim i = campo.IndexOf("."c)
                    If i > 0 Then
                        tabla = Tablas.FirstOrDefault(Function(t) String.Equals(t.TableName, campo.Substring(0, i), StringComparison.OrdinalIgnoreCase))
                        campo = campo.Substring(i + 1)
                    End If
                    If tabla Is Nothing OrElse Not tabla.Columns.Contains(campo) Then Return m.Value
                    Dim v = If(tabla.Rows.Count = 0, Nothing, tabla.Rows(0)(campo))
                    Dim s As String
                    If TypeOf v Is Date Then
                        s = CDate(v).ToString(If(CDate(v).TimeOfDay.Ticks = 0, "dd/MM/yyyy", "dd/MM/yyyy HH:mm"), CultureInfo.InvariantCulture)
                    Else
                        s = Convert.ToString(v, New CultureInfo("es-ES"))
                    End If
                    Return If(EnXml, SecurityElement.Escape(s), s)
                End Function)
        End Function

    End Class

End Namespace
