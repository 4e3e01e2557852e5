Imports System.IO
Imports System.IO.Compression
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Wordprocessing
Imports MySql.Data.MySqlClient

Namespace Global.ProcesosServidorTaltatecSocios

    ''' <summary>
    ''' Servicio del servidor (ITaltatecSociosNR) que se publica por .NET Remoting. BaseDatos es la
    ''' base de datos con la que trabaja; la fija quien lo aloja antes de registrarlo.
    ''' </summary>
    Public Class ProcesosServidorTaltatecSocios
        Inherits ITaltatecSociosNR.ITaltatecSociosNR

        ''' <summary>
        ''' Shared by every instance and every call. Conexion reads its server, database, user,
        ''' password and port each time it opens a connection, so it has to be set before the first
        ''' remote call arrives.
        ''' </summary>
        Public Shared BaseDatos As tsl5.Datos.BBDD

        ''' <summary>
        ''' Each call returns a new, already opened connection that the caller owns. The public
        ''' methods all dispose it through Using.
        ''' </summary>
        Friend Shared Function Conexion() As MySqlConnection
            Dim cn As New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(BaseDatos.Servidor, BaseDatos.DataBase, BaseDatos.Usuario, BaseDatos.Password, BaseDatos.Puerto, 60))
            cn.Open()
            Return cn
        End Function

        ''' <summary>
        ''' Returning Nothing gives the remoted object an unlimited lease, so the Remoting runtime
        ''' does not release it for lack of calls.
        ''' </summary>
        Public Overrides Function InitializeLifetimeService() As Object
            Return Nothing
        End Function

        ''' <summary>
        ''' Reads a single row by idFichero. The name comes back through the ByRef parameter and the
        ''' content as the return value. An unknown id throws instead of returning Nothing.
        ''' </summary>
        Public Overrides Function ObtieneFichero(ByVal idFichero As Integer, ByRef NombreFichero As String) As Byte()
            Using cn As MySqlConnection = Conexion()
                Dim cmd As New MySqlCommand("select Fichero, NombreFichero from ficheros where idFichero=@id", cn)
                cmd.Parameters.AddWithValue("@id", idFichero)
                Using lector As MySqlDataReader = cmd.ExecuteReader
                    If Not lector.Read Then Throw New Exception("No existe el fichero " & idFichero.ToString)
                    NombreFichero = lector("NombreFichero").ToString
                    Return DirectCast(lector("Fichero"), Byte())
                End Using
            End Using
        End Function

        Public Overrides Function GeneraInformesCartasEmailsEntidades(ByVal idUsuario As Integer, ByVal Tipo As String, ByVal CodigoPlantilla As String, ByVal CuentaRemitente As String,
            ByVal Asunto As String, ByVal Cuerpo As String, ByVal Adjuntos As Byte()(), ByVal NombresAdjuntos As String(), ByVal GenerarCartasSinEmail As Boolean,
            ByVal FormatoPDF As Boolean, ByVal Fecha As Date, ByVal Datos As DataSet, ByRef Documento As Byte(), ByRef Excepcion As Exception) As String
            ' Errors never reach the caller as exceptions: any failure is stored in Excepcion and
            ' the method returns an empty string. A caller therefore has to check Excepcion, not
            ' the summary text.
            Try
                Using cn As MySqlConnection = Conexion()
                    Dim Cartas As New List(Of DataSet)
                    Dim Resumen As String = ""
                    For Each Entidad As DataRow In Datos.Tables("entidades").Rows
                        Dim Para = Direcciones(Entidad)
                        ' A letter data set is built for every entity when Tipo is anything other
                        ' than CORREOSELECTRONICOS. For emails, one is built only for an entity
                        ' with no address and only when GenerarCartasSinEmail is set. Example:
                        ' Tipo CORREOSELECTRONICOS with email1 and email2 both blank and the flag
                        ' True gives a letter; an entity with an address gets only the email.
                        If Tipo <> "CORREOSELECTRONICOS" Or (Para = "" And GenerarCartasSinEmail) Then Cartas.Add(DatosEntidad(cn, Entidad, Datos, Fecha))
                    Next
                    If Tipo = "CORREOSELECTRONICOS" Then
                        Dim Cuenta = tsl5.bbdd.ObtienePrimeraFilaMysql(cn, "select * from cuentascorreo where Codigo=?", CuentaRemitente)
                        If Cuenta Is Nothing Then Throw New Exception("No existe la cuenta de correo " & CuentaRemitente)
                        Dim Ficheros As New List(Of String)
                        Dim Carpeta = CarpetaTemporal()
                        ' When Adjuntos is Nothing the upper bound is -1 and no file is written.
                        ' Otherwise NombresAdjuntos needs at least as many entries as Adjuntos.
                        ' The files go in a fresh folder so that equal names from different calls
                        ' cannot overwrite each other.
                        For i = 0 To If(Adjuntos Is Nothing, -1, Adjuntos.Length - 1)
                            Ficheros.Add(Path.Combine(Carpeta, NombresAdjuntos(i)))
                            File.WriteAllBytes(Ficheros(i), Adjuntos(i))
                        Next
                        Dim Enviados = 0
                        For Each Entidad As DataRow In Datos.Tables("entidades").Rows
                            ' Entities without any address are skipped here; the first loop
                            ' already turned them into letters when that was requested.
                            If Direcciones(Entidad) = "" Then Continue For
                            ' Failures are handled per recipient: a failed send adds one line to
                            ' Resumen and the loop goes on with the next entity.
                            Try
                                Envia(Cuenta, Direcciones(Entidad), Asunto, Cuerpo, Ficheros.ToArray)
                                Enviados += 1
                            Catch ex As Exception
                                Resumen &= vbCrLf & "No se ha podido enviar el correo a " & Entidad("RazonSocial").ToString & ": " & ex.Message
                            End Try
                        Next
                        ' The count goes first and the failure lines follow it. Example: 3 sent
                        ' and 1 failed gives "Se han enviado 3 correos electrónicos." followed by
                        ' one "No se ha podido enviar…" line.
                        Resumen = "Se han enviado " & Enviados & " correos electrónicos." & Resumen
                    End If
                    ' Une reads Partes(0), so it needs at least one part; this check guarantees
                    ' that.
                    If Cartas.Count > 0 Then
                        Dim Plantilla = LeePlantilla(cn, "plantillas.Codigo=?", CodigoPlantilla)
                        Dim Ext As String = Plantilla("Extension")
                        Documento = Une(Rellena(Plantilla, Cartas), Ext)
                        ' APdf works on a list, so the single merged document is wrapped in a list
                        ' and the first result is taken.
                        If FormatoPDF Then Documento = APdf({Documento}.ToList, Ext)(0)
                        ' When no emails were sent, Resumen starts with this line break, and the
                        ' Trim on return removes it.
                        Resumen &= vbCrLf & If(Tipo = "INFORME", "Informe de " & Cartas.Count & " entidades.", "Se han generado " & Cartas.Count & " cartas.")
                    End If
                    Return Resumen.Trim
                End Using
            Catch ex As Exception
                Excepcion = ex
                Return ""
            End Try
        End Function

        Public Overrides Function GeneraCartaDeRecibos(ByVal idUsuario As Integer, ByVal Modelo As String, ByVal Fecha As Date, ByVal Asunto As String,
            ByVal Datos As DataSet, ByRef Documento As Byte(), ByRef Excepcion As Exception) As String
            Try
                Using cn As MySqlConnection = Conexion()
                    ' The template is found by its description, limited to the template group
                    ' whose enumeration code is GRUPLA.CRC.
                    Dim Plantilla = LeePlantilla(cn, "plantillas.Descripcion=? and plantillas.idGrupo=(select idenumeracion from enumeraciones where Codigo='GRUPLA.CRC')", Modelo)
                    Dim Ext As String = Plantilla("Extension")
                    ' The two flags are read independently, so a receipt with both set is both
                    ' printed as a letter and emailed.
                    Dim Ordinario = Datos.Tables("recibos").Select("ComPorCorreoOrdinario=true")
                    Dim PorCorreo = Datos.Tables("recibos").Select("ComPorEmail=true")
                    Dim Resumen As String = ""
                    If Ordinario.Length > 0 Then
                        ' Here letters always end up as PDF, whereas the entity method lets
                        ' FormatoPDF decide. Receipts are recorded as communicated by letter only
                        ' after the PDF exists, so a failed conversion records none of them.
                        Documento = APdf({Une(Rellena(Plantilla, Ordinario.Select(Function(r) DatosRecibo(cn, r, Fecha)).ToList), Ext)}.ToList, Ext)(0)
                        For Each r In Ordinario
                            AnotaComunicacion(cn, r, "CARTA", Fecha, idUsuario)
                        Next
                        Resumen = "Se han generado " & Ordinario.Length & " cartas."
                    End If
                    If PorCorreo.Length > 0 Then
                        ' The sender account is the one linked to the calling user, not one chosen
                        ' by the caller.
                        Dim Cuenta = tsl5.bbdd.ObtienePrimeraFilaMysql(cn, "select cuentascorreo.* from cuentascorreo inner join usuarios on usuarios.idCuenta=cuentascorreo.idCuenta where usuarios.idUsuarios=?", idUsuario)
                        If Cuenta Is Nothing Then Throw New Exception("El usuario no tiene cuenta de correo")
                        ' All email PDFs are converted in a single LibreOffice run. Pdfs(i)
                        ' matches PorCorreo(i) because APdf returns results in input order.
                        Dim Pdfs = APdf(Rellena(Plantilla, PorCorreo.Select(Function(r) DatosRecibo(cn, r, Fecha)).ToList), Ext)
                        Dim Carpeta = CarpetaTemporal()
                        Dim Enviados = 0
                        For i = 0 To PorCorreo.Length - 1
                            Dim Fichero = Path.Combine(Carpeta, "Recibo " & PorCorreo(i)("CodigoRecibo").ToString & ".pdf")
                            File.WriteAllBytes(Fichero, Pdfs(i))
                            Try
                                Envia(Cuenta, Direcciones(PorCorreo(i)), Asunto, "", {Fichero})
                                ' The movement is recorded only after Envia succeeds, so a receipt
                                ' whose email failed gets no communication record.
                                AnotaComunicacion(cn, PorCorreo(i), "EMAIL: " & Direcciones(PorCorreo(i)), Fecha, idUsuario)
                                Enviados += 1
                            Catch ex As Exception
                                Resumen &= vbCrLf & "No se ha podido enviar el correo del recibo " & PorCorreo(i)("CodigoRecibo").ToString & ": " & ex.Message
                            End Try
                        Next
                        ' Puts the email count in front of whatever Resumen already holds: the
                        ' letters line, if any, and the failure lines.
                        Resumen = "Se han enviado " & Enviados & " correos electrónicos." & vbCrLf & Resumen
                    End If
                    Return Resumen.Trim
                End Using
            Catch ex As Exception
                Excepcion = ex
                Return ""
            End Try
        End Function

        ''' <summary>Movimiento MOVREC.CRC del recibo comunicado, que pasa a ser su último movimiento económico si el tipo lo es.</summary>
        Private Shared Sub AnotaComunicacion(ByVal cn As MySqlConnection, ByVal Recibo As DataRow, ByVal Detalle As String, ByVal Fecha As Date, ByVal idUsuario As Integer)
            ' The insert…select takes the movement type id from enumeraciones. If no MOVREC.CRC
            ' enumeration exists, the select returns no row and nothing is inserted.
            tsl5.bbdd.EjecutaComandoMysql(cn, "insert into movimientosrecibos (CodigoRecibo, idTipoMovimiento, Detalles, FechaMovimiento, FechaValor, idUsuario) " &
                "select ?, idenumeracion, ?, now(), ?, ? from enumeraciones where Codigo='MOVREC.CRC'", {Recibo("CodigoRecibo"), Detalle, Fecha, idUsuario})
            ' The join condition ValorNumerico1=1 means the receipt is updated only when that
            ' enumeration has the flag set; otherwise no row matches. The date stored is Fecha,
            ' not the current time used above.
            tsl5.bbdd.EjecutaComandoMysql(cn, "update recibos inner join enumeraciones on enumeraciones.Codigo='MOVREC.CRC' and enumeraciones.ValorNumerico1=1 " &
                "set recibos.idUltimoMovimientoEconomico=enumeraciones.idenumeracion, recibos.FechaUltimoMovimientoEconomico=? where recibos.CodigoRecibo=?", {Fecha, Recibo("CodigoRecibo")})
        End Sub

        Private Shared Function Direcciones(ByVal Fila As DataRow) As String
            ' Both address columns are trimmed, blanks are dropped and the rest is joined with
            ' ";". Example: " a@x " and "" give "a@x". Two blanks give "", which callers treat as
            ' having no email.
            Return String.Join(";", {Fila("email1").ToString.Trim, Fila("email2").ToString.Trim}.Where(Function(d) d <> ""))
        End Function

        Private Shared Sub Envia(ByVal Cuenta As DataRow, ByVal Para As String, ByVal Asunto As String, ByVal Cuerpo As String, ByVal Ficheros As String())
            ' Server, sender, credentials, port and SSL all come from the cuentascorreo row. CInt
            ' and CBool throw if Puerto or SSL is null.
            tsl5.Correo.Funciones.EnviaCorreo(Cuenta("ServidorSMTP").ToString, Cuenta("Remitente").ToString, Para, Asunto, Cuerpo, Ficheros, Cuenta("CuentaCorreo").ToString,
                Cuenta("Password").ToString, "", "", CInt(Cuenta("Puerto")), CBool(Cuenta("SSL")), False)
        End Sub

        Private Shared Function CarpetaTemporal() As String
            ' Each call creates a new folder named with a GUID, so concurrent calls never share
            ' files.
            Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        End Function

        ''' <summary>La plantilla (su fichero y la extensión de su tipo) que cumple Condicion.</summary>
        Private Shared Function LeePlantilla(ByVal cn As MySqlConnection, ByVal Condicion As String, ByVal Valor As String) As DataRow
            ' Extension is lower-cased here, so the exact comparisons with "docx" elsewhere work
            ' whatever case is stored. Condicion must contain the one ? placeholder that Valor
            ' fills.
            Dim Plantilla = tsl5.bbdd.ObtienePrimeraFilaMysql(cn, "select plantillas.Plantilla, lower(enumeraciones.ValorAlfabetico1) as Extension from plantillas " &
                "inner join enumeraciones on enumeraciones.idenumeracion=plantillas.idTipo where " & Condicion, Valor)
            If Plantilla Is Nothing Then Throw New Exception("No existe la plantilla " & Valor)
            Return Plantilla
        End Function

        ''' <summary>Datos de la carta de una entidad: cabecera (la entidad), T1 (su último recibo) y T2 (sus fincas).</summary>
        Private Shared Function DatosEntidad(ByVal cn As MySqlConnection, ByVal Entidad As DataRow, ByVal Datos As DataSet, ByVal Fecha As Date) As DataSet
            Dim ds As New DataSet
            ds.Tables.Add(Tabla("cabecera", Entidad.Table, {Entidad}))
            ' The entity code is quoted for a DataTable filter by doubling single quotes. Example:
            ' O'B becomes 'O''B'.
            Dim Filtro = "CodigoEntidad='" & Entidad("CodigoEntidad").ToString.Replace("'", "''") & "'"
            ' T1 gets only the newest receipt by FechaEmision. T1 and T2 are added only when Datos
            ' has those tables.
            If Datos.Tables.Contains("recibos") Then ds.Tables.Add(Tabla("T1", Datos.Tables("recibos"), Datos.Tables("recibos").Select(Filtro, "FechaEmision desc").Take(1)))
            If Datos.Tables.Contains("fincas") Then ds.Tables.Add(Tabla("T2", Datos.Tables("fincas"), Datos.Tables("fincas").Select(Filtro)))
            Procesos.PreparaCamposParaODT(cn, ds, Fecha)
            Return ds
        End Function

        ''' <summary>Datos de la carta de un recibo: cabecera y T1 son la fila del recibo con su entidad.</summary>
        Private Shared Function DatosRecibo(ByVal cn As MySqlConnection, ByVal Recibo As DataRow, ByVal Fecha As Date) As DataSet
            Dim ds As New DataSet
            ds.Tables.Add(Tabla("cabecera", Recibo.Table, {Recibo}))
            ' The same receipt row serves as both cabecera and T1, so template fields can be taken
            ' from either.
            ds.Tables.Add(Tabla("T1", Recibo.Table, {Recibo}))
            Procesos.PreparaCamposParaODT(cn, ds, Fecha)
            Return ds
        End Function

        Private Shared Function Tabla(ByVal Nombre As String, ByVal Origen As DataTable, ByVal Filas As IEnumerable(Of DataRow)) As DataTable
            ' Clone copies only the schema. ImportRow then copies each row's values and row state
            ' into the new table and leaves the source row where it was.
            Dim t = Origen.Clone
            t.TableName = Nombre
            For Each f In Filas
                t.ImportRow(f)
            Next
            Return t
        End Function

        ''' <summary>La plantilla rellena con cada conjunto de datos (las ODT con RellenaODT, las DOCX con CombinaDocx).</summary>
        Private Shared Function Rellena(ByVal Plantilla As DataRow, ByVal Conjuntos As List(Of DataSet)) As List(Of Byte())
            Dim Partes As New List(Of Byte())
            For Each ds In Conjuntos
                ' Only "docx" goes through CombinaDocx, and it receives only the cabecera table.
                ' Every other extension is treated as ODT and filled from the whole data set.
                If Plantilla("Extension") = "docx" Then
                    Partes.Add(tsWPF.Utilidades.Docx.CombinaDocx(ds.Tables("cabecera"), Plantilla("Plantilla"), False, 1000))
                Else
                    ' RellenaODT works on a file path, so the template bytes are written to a
                    ' random file, filled in place, read back and then deleted.
                    Dim Fichero = tsl5.Utilidades.ObtieneFicheroAleatorio("odt")
                    File.WriteAllBytes(Fichero, Plantilla("Plantilla"))
                    tsl5.Informes.RellenaODT(ds, Fichero, True)
                    Partes.Add(File.ReadAllBytes(Fichero))
                    File.Delete(Fichero)
                End If
            Next
            Return Partes
        End Function

        ''' <summary>Un solo documento con las partes una tras otra, cada una en página nueva.</summary>
        Private Shared Function Une(ByVal Partes As List(Of Byte()), ByVal Ext As String) As Byte()
            ' The first part is the base document, and every later part is added into it.
            Dim ms As New MemoryStream
            ms.Write(Partes(0), 0, Partes(0).Length)
            If Ext = "docx" Then
                Using doc = WordprocessingDocument.Open(ms, True)
                    Dim Cuerpo = doc.MainDocumentPart.Document.Body
                    ' The body's last SectionProperties holds the page setup. New content is
                    ' inserted before it so that it stays the body's final element.
                    Dim Seccion = Cuerpo.Elements(Of SectionProperties).LastOrDefault
                    For Each Parte In Partes.Skip(1)
                        Using Otro = WordprocessingDocument.Open(New MemoryStream(Parte), False)
                            ' Each later part starts with a paragraph holding a page break. The
                            ' part's own SectionProperties are dropped, so only the first
                            ' document's page setup remains. Elements are cloned because an
                            ' element still attached to the other document cannot be added to this
                            ' one.
                            Dim Nuevos As New List(Of OpenXmlElement) From {New Paragraph(New Run(New Break With {.Type = BreakValues.Page}))}
                            Nuevos.AddRange(Otro.MainDocumentPart.Document.Body.Elements.Where(Function(e) Not TypeOf e Is SectionProperties).Select(Function(e) e.CloneNode(True)))
                            For Each n In Nuevos
                                If Seccion Is Nothing Then Cuerpo.Append(n) Else Cuerpo.InsertBefore(n, Seccion)
                            Next
                        End Using
                    Next
                    ' Saving writes the changed part back into ms, which is opened in edit mode.
                    doc.MainDocumentPart.Document.Save()
                End Using
            Else
                ' Only content.xml of the first part is rewritten; styles.xml and every other
                ' package entry come from the first part alone.
                Dim office As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:office:1.0"
                Dim text As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:text:1.0"
                Dim style As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:style:1.0"
                Dim fo As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:xsl-fo-compatible:1.0"
                Dim Contenidos = Partes.Select(Function(p) XDocument.Load(New ZipArchive(New MemoryStream(p)).GetEntry("content.xml").Open)).ToList
                Dim Doc = Contenidos(0)
                ' The automatic-styles element must come before office:body, so it is created
                ' there when missing. Then the paragraph style SaltoCarta, which breaks the page
                ' before itself, is added to it.
                If Doc.Root.Element(office + "automatic-styles") Is Nothing Then Doc.Root.Element(office + "body").AddBeforeSelf(New XElement(office + "automatic-styles"))
                Doc.Root.Element(office + "automatic-styles").Add(New XElement(style + "style", New XAttribute(style + "name", "SaltoCarta"), New XAttribute(style + "family", "paragraph"),
                    New XElement(style + "paragraph-properties", New XAttribute(fo + "break-before", "page"))))
                Dim Cuerpo = Doc.Descendants(office + "text").First
                For Each Otro In Contenidos.Skip(1)
                    ' Before each later part, an empty paragraph with SaltoCarta starts a new
                    ' page. The sequence-decls of later parts are left out, so only the first
                    ' part's declarations remain.
                    Cuerpo.Add(New XElement(text + "p", New XAttribute(text + "style-name", "SaltoCarta")))
                    Cuerpo.Add(Otro.Descendants(office + "text").First.Elements.Where(Function(e) e.Name.LocalName <> "sequence-decls"))
                Next
                ' The archive is opened in Update mode over ms with leaveOpen True, so ms.ToArray
                ' still works after Dispose writes the changes. content.xml is deleted and created
                ' again because its whole content is replaced.
                Using zip As New ZipArchive(ms, ZipArchiveMode.Update, True)
                    zip.GetEntry("content.xml").Delete()
                    Using w = zip.CreateEntry("content.xml").Open
                        Doc.Save(w)
                    End Using
                End Using
            End If
            Return ms.ToArray
        End Function

        ''' <summary>Los documentos pasados a PDF con LibreOffice (soffice --headless --convert-to pdf), de una vez.</summary>
        Private Shared Function APdf(ByVal Documentos As List(Of Byte()), ByVal Ext As String) As List(Of Byte())
            Dim Carpeta = CarpetaTemporal()
            ' Inputs are named 0.ext, 1.ext and so on in a new folder. The PDF for input i is then
            ' i.pdf, which keeps the results in input order.
            Dim Ficheros = Documentos.Select(Function(d, i) Path.Combine(Carpeta, i & "." & Ext)).ToList
            For i = 0 To Documentos.Count - 1
                File.WriteAllBytes(Ficheros(i), Documentos(i))
            Next
            ' The profile location is passed as a file URI, which is the form
            ' -env:UserInstallation takes.
            Dim Perfil = New Uri(Path.Combine(Path.GetTempPath(), "soffice-socios")).AbsoluteUri
            ' A single soffice process converts every file. Each path is quoted so that spaces in
            ' the temp path survive. WaitForExit has no timeout and blocks until the process ends.
            Using p = Process.Start(New ProcessStartInfo("soffice", "-env:UserInstallation=" & Perfil & " --headless --convert-to pdf --outdir """ & Carpeta & """ " &
                                                         String.Join(" ", Ficheros.Select(Function(f) """" & f & """"))) With {.UseShellExecute = False})
                p.WaitForExit()
            End Using
            Return Ficheros.Select(Function(f)
                                       ' The exit code is not checked; success is judged by
                                       ' whether each expected .pdf exists. ToList runs the lambda
                                       ' at once, so the first missing file throws here.
                                       If Not File.Exists(Path.ChangeExtension(f, "pdf")) Then Throw New Exception("LibreOffice no ha podido pasar el documento a PDF")
                                       Return File.ReadAllBytes(Path.ChangeExtension(f, "pdf"))
                                   End Function).ToList
        End Function

    End Class

End Namespace
