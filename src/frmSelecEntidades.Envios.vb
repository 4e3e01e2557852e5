' The handlers turn the rows ticked in the form's "entidades" table into outgoing material: emails
' (with letters for entities without email), letters, reports and SMS records. The three document
' handlers follow the same path. Each one copies the DataSet, checks the selection and the
' required controls, drops the unticked rows and sometimes re-sorts them. It then finds the chosen
' template row by its description and calls GeneraInformesCartasEmailsEntidades on the remote
' service object. An exception handed back by the service is rethrown, and any returned bytes are
' written to a random file that is then opened. The SMS handler instead inserts rows into
' mensajesamoviles through a data adapter, while CreaInstrucionMYSQLInicial builds the filter for
' the initial entity query. On every handled path, Esperar shows a wait indicator and
' DetenerEspera clears it before the closing message box, whether the handler succeeds or an
' exception is caught.
Imports cablin.clFuncionesGenericas
Imports tsl5.Rutinas
Imports System.Windows.Forms

Partial Public Class frmSelecEntidades
    Inherits cablin.tsFormulario

    ''' <summary>
    ''' Sends the selected entities to the service in "CORREOSELECTRONICOS" mode with sender,
    ''' subject, body and attachments, shows the returned summary text, and opens any generated
    ''' document.
    ''' </summary>
    Private Sub btCorreosElectronicos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCorreosElectronicos.Click
        Try

            ' Esperar runs before validation, so each Throw below depends on the Catch calling
            ' DetenerEspera to clear the indicator.
            Esperar(Me.ParentForm, "Generando Emails/Cartas. Por favor espere.")

            ' The unticked rows are removed from this copy, so the DataSet ds bound to the form
            ' keeps every row.
            Dim ds2 As DataSet = ds.Copy
            ' Only CurrentRows are counted, so rows deleted in the grid but not yet accepted do
            ' not count as selected.
            If ds2.Tables("entidades").Select("Seleccionar=True", "", DataViewRowState.CurrentRows).Length = 0 Then
                Throw New Exception("No ha seleccionado ninguna entidad / socio")
            End If
            ' A letter model is required only when letters are to be generated for entities
            ' without email.
            If tsddModeloCartaCE.Value.ToString = "" And cbGenerarCartaNoEmail.Checked = True Then
                Throw New Exception("Para poder enviar cartas a Socios/Entidades sin email debe seleccionar un modelo")
            End If

            ' Sender account and subject are mandatory, but the body may be empty.
            If tsddCuentaRemitente.Value.ToString = "" Or tbAsunto.Text = "" Then
                Throw New Exception("La cuenta del remitente, y el asunto son obligatorios")
            End If

            ' The service object is built on each click from the active server's host, port and
            ' service name in the configuration.
            Dim Servidor As ITaltatecSociosNR.ITaltatecSociosNR = ObtieneObjetoServicioNR(dcfg.ServidorActivo.Servidor, dcfg.ServidorActivo.Puerto, dcfg.ConstantesCliente.NombreServicio)
            ' vlEnt and Exten start as Nothing and are tested after the service call: a
            ' non-Nothing Exten is rethrown and a non-Nothing vlEnt is written to disk.
            Dim vlEnt() As Byte = Nothing
            Dim Exten As Exception = Nothing

            ' Select returns an array, so removing rows inside the loop does not disturb the
            ' enumeration; Rows.Remove detaches them fully, leaving ds2 with only the ticked rows.
            For Each dr As DataRow In ds2.Tables("entidades").Select("Seleccionar=false")
                ds2.Tables("entidades").Rows.Remove(dr)
            Next

            'obtenemos los archivos adjuntos
            Dim vlArchivos()() As Byte = Nothing
            Dim vlnombres() As String
            Dim i As Integer
            Dim r As DataRow()
            ' Each current row of Archivos holds an attachment path. With zero rows, both arrays
            ' stay Nothing and no attachments are sent.
            r = dsArchivos.Tables("Archivos").Select("", "", DataViewRowState.CurrentRows)
            If r.Length > 0 Then
                ReDim vlArchivos(r.Length - 1)
                ReDim vlnombres(r.Length - 1)
                For Each f As DataRow In r
                    ' Index i advances once per row, so vlArchivos(k) and vlnombres(k) describe
                    ' the same file; with two rows both arrays have indexes 0 and 1. A missing
                    ' file throws here and aborts the whole send.
                    vlArchivos(i) = System.IO.File.ReadAllBytes(f("Archivo"))
                    vlnombres(i) = System.IO.Path.GetFileName(f("Archivo"))

                    i = i + 1
                Next
            End If


            ' The template is matched by the text of the N-E:ModeloCE header control within the
            ' GRUPLA.ENT group. The text is escaped with MySqlHelper.EscapeString, and & "" turns
            ' a Nothing text into an empty string. When nothing matches, vlPlantilla is Nothing
            ' and an empty code is passed below.
            Dim vlPlantilla As DataRow = tsl5.bbdd.ObtienePrimeraFilaMysql(bdTaltatecSocios, "SELECT plantillas.* FROM asajasocios.plantillas inner join enumeraciones on idGrupo=idEnumeracion where enumeraciones.Codigo='GRUPLA.ENT' and plantillas.Descripcion='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(clCab.colControles("N-E:ModeloCE").text) & "") & "'", Nothing)


            ' The two checkbox flags choose letters for entities without email and PDF output, and
            ' Now() stamps the generation time. vlRet is the text shown to the user at the end.
            Dim vlRet As String = Servidor.GeneraInformesCartasEmailsEntidades(dsc.idUsuario, "CORREOSELECTRONICOS", If(vlPlantilla Is Nothing, "", vlPlantilla("Codigo").ToString), tsddCuentaRemitente.Value.ToString, tbAsunto.Text, tbCuerpo.Text, vlArchivos, vlnombres, cbGenerarCartaNoEmail.Checked, cbEnviarCartasFormatoPDF.Checked, Now(), ds2, vlEnt, Exten)
            ' Server-side failures arrive as an object, not as a throw; rethrowing sends them to
            ' the same Catch message box.
            If Exten IsNot Nothing Then
                Throw Exten
            End If
            If vlEnt IsNot Nothing Then
                Dim FicheroDestino As String
                ' The bytes are saved as PDF when that box is ticked. Otherwise the extension is
                ' the lowercased ValorAlfabetico1 of the enumeration row named by the template's
                ' idTipo.
                If cbEnviarCartasFormatoPDF.Checked = True Then

                    FicheroDestino = tsl5.Utilidades.ObtieneFicheroAleatorio("pdf")
                Else
                    Dim TipoDoc As DataRow = tsl5.bbdd.ObtienePrimeraFilaMysql(bdTaltatecSocios, "SELECT * FROM enumeraciones where idenumeracion=" + vlPlantilla("idTipo").ToString, Nothing)
                    FicheroDestino = tsl5.Utilidades.ObtieneFicheroAleatorio(TipoDoc("ValorAlfabetico1").ToString.ToLower)
                End If

                ' Process.Start opens the written file with whatever program the system associates
                ' with its extension.
                tsl5.Utilidades.ByteArrayAFichero(vlEnt, FicheroDestino, True)
                System.Diagnostics.Process.Start(FicheroDestino)

            End If
            ' The indicator is cleared here on success and in the Catch on failure.
            DetenerEspera(Me.ParentForm)

            MsgBox(vlRet, MsgBoxStyle.Information, "Generación Cartas / Emails a Socios/Entidades")
        Catch ex As Exception
            DetenerEspera(Me.ParentForm)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atención")
        End Try

    End Sub

    ''' <summary>
    ''' Grid errors are shown by their message only.
    ''' </summary>
    Private Sub tdEntidades_Error(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.ErrorEventArgs) Handles tdEntidades.Error
        MsgBox(e.Exception.Message)
    End Sub

    ''' <summary>
    ''' Builds a WHERE fragment from the three checkboxes and passes it to
    ''' Condiciones.ObtieneSqlEntidadesInicial, which returns the initial SQL.
    ''' </summary>
    Private Function CreaInstrucionMYSQLInicial() As String

        Dim InstruccionMysqlInicial As String
        Dim Where As String

        Try
            Where = ""

            ' With bajas included there is no date filter; otherwise only rows with a null
            ' FechaBaja qualify.
            If cbIncluirBajas.Checked = True Then
                Where = ""
            Else
                Where = "entidades.FechaBaja is null"
            End If

            ' The idenumeracion of TIPSOC.NOSOCIO marks non-member entities; it is read on every
            ' call and concatenated into the filter.
            Dim IdSoc As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='TIPSOC.NOSOCIO'", "", 0, False, True, Nothing).Item("idenumeracion").ToString

            ' Socios only excludes that type, entidades only keeps just that type, both adds no
            ' type filter, and neither throws.
            If cbIncluirSocios.Checked = True Then
                If cbincluirentidades.Checked = False Then
                    Where = Where + " and idTipoSocio<>" & IdSoc
                End If
            Else
                If cbincluirentidades.Checked = True Then
                    Where = Where + " and idTipoSocio=" & IdSoc
                Else
                    Throw New Exception("Debe escojer o Socios o Entidades o Ambas")
                End If
            End If

            ' When bajas are included, the fragment starts with " and", e.g. " and idTipoSocio=N".
            ' Substring(4) drops those four characters, leaving " idTipoSocio=N".
            If Where.StartsWith(" and") Then
                Where = Where.Substring(4)
            End If

            InstruccionMysqlInicial = Condiciones.ObtieneSqlEntidadesInicial(Where)

            Return InstruccionMysqlInicial

        Catch ex As Exception
            ' The message is kept, and the original exception becomes the InnerException.
            Throw New Exception(ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Only the "ADJUNTAR ARCHIVO" button column reacts, compared in upper case. Cancelling the
    ''' dialog leaves FileName empty, so the cell keeps its value.
    ''' </summary>
    Private Sub tsrejArchivosAdjuntos_ButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles tsrejArchivosAdjuntos.ButtonClick
        Dim ofd As System.Windows.Forms.OpenFileDialog
        Select Case e.Column.Name.ToUpper
            Case "ADJUNTAR ARCHIVO"
                ofd = New OpenFileDialog
                ofd.Filter = "Todos los archivos|*.*"
                ofd.ShowDialog()
                If ofd.FileName <> "" Then tsrejArchivosAdjuntos.Columns("Archivo").Value = ofd.FileName
        End Select
    End Sub

    Private Sub miEliminaAdjunto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEliminaAdjunto.Click
        tsrejArchivosAdjuntos.Delete()
    End Sub

    ''' <summary>
    ''' Ticks every row, and does nothing while the "entidades" table is not yet loaded.
    ''' </summary>
    Private Sub btMarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMarcar.Click
        If ds.Tables.Contains("entidades") Then
            For Each o As Object In ds.Tables("entidades").Rows
                o("Seleccionar") = True
            Next
        End If
    End Sub


    Private Sub btDesmarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDesmarcar.Click
        If ds.Tables.Contains("entidades") Then
            For Each o As Object In ds.Tables("entidades").Rows
                o("Seleccionar") = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' After a parameter row is deleted, the controls go back to read-only.
    ''' </summary>
    Private Sub TsrejParametros_DespuesEliminar(ByVal sender As Object) Handles TsrejParametros.DespuesEliminar
        SoloLecturaControles(True)
    End Sub



    ''' <summary>
    ''' Follows the email path in "CARTAS" mode, without sender, subject, body or attachments, and
    ''' with the letters flag always True.
    ''' </summary>
    Private Sub btEnvioCartas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEnvioCartas.Click
        Try

            Esperar(Me.ParentForm, "Generando Cartas. Por favor espere.")

            Dim ds2 As DataSet = ds.Copy
            If ds2.Tables("entidades").Select("Seleccionar=True", "", DataViewRowState.CurrentRows).Length = 0 Then
                Throw New Exception("No ha seleccionado ninguna entidad / socio")
            End If
            If tsddModeloCarta.Value.ToString = "" Then
                Throw New Exception("Primero debe seleccionar un modelo")
            End If

            Dim Servidor As ITaltatecSociosNR.ITaltatecSociosNR = ObtieneObjetoServicioNR(dcfg.ServidorActivo.Servidor, dcfg.ServidorActivo.Puerto, dcfg.ConstantesCliente.NombreServicio)
            Dim vlEnt() As Byte = Nothing
            Dim Exten As Exception = Nothing

            For Each dr As DataRow In ds2.Tables("entidades").Select("Seleccionar=false")
                ds2.Tables("entidades").Rows.Remove(dr)
            Next

            'Si se ha seleccionado algún orden
            If Not tsddOrdenCartas.ValueIsDbNull AndAlso tsddOrdenCartas.Value <> "" Then

                'tiene SORT (Nombre del campo por el que ordenar)
                Dim clDv As DataView = ds2.Tables("entidades").DefaultView
                ' The chosen value is the DataView sort expression. ToTable copies the rows in
                ' that order, and the copy replaces "entidades" under the same name, so the
                ' service receives them sorted. The rename happens only after the old table is
                ' removed, because two tables cannot share a name.
                clDv.Sort = tsddOrdenCartas.Value
                Dim clDt As New DataTable

                clDt = clDv.ToTable
                clDt.TableName = "entidadesordenadas"
                ds2.Tables.Add(clDt)
                ds2.Tables.Remove("entidades")
                ds2.Tables("entidadesordenadas").TableName = "entidades"

            End If
            ' The lookup works as in the email path but uses the N-E:ModeloGC control. Here
            ' vlPlantilla("Codigo") is read directly, with no Nothing check.
            Dim vlPlantilla As DataRow = tsl5.bbdd.ObtienePrimeraFilaMysql(bdTaltatecSocios, "SELECT plantillas.* FROM asajasocios.plantillas inner join enumeraciones on idGrupo=idEnumeracion where enumeraciones.Codigo='GRUPLA.ENT' and plantillas.Descripcion='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(clCab.colControles("N-E:ModeloGC").text) & "") & "'", Nothing)

            Dim vlRet As String = Servidor.GeneraInformesCartasEmailsEntidades(dsc.idUsuario, "CARTAS", vlPlantilla("Codigo").ToString, "", "", "", Nothing, Nothing, True, cbEnviarCartasFormatoPDF2.Checked, Now(), ds2, vlEnt, Exten)
            If Exten IsNot Nothing Then
                ' The exception is wrapped so that its message is kept and the original becomes
                ' the InnerException.
                Throw New Exception(Exten.Message, Exten)
            End If
            If vlEnt IsNot Nothing Then
                Dim FicheroDestino As String
                If cbEnviarCartasFormatoPDF2.Checked = True Then

                    FicheroDestino = tsl5.Utilidades.ObtieneFicheroAleatorio("pdf")
                Else
                    Dim TipoDoc As DataRow = tsl5.bbdd.ObtienePrimeraFilaMysql(bdTaltatecSocios, "SELECT * FROM enumeraciones where idenumeracion=" + vlPlantilla("idTipo").ToString, Nothing)
                    FicheroDestino = tsl5.Utilidades.ObtieneFicheroAleatorio(TipoDoc("ValorAlfabetico1").ToString.ToLower)
                End If

                tsl5.Utilidades.ByteArrayAFichero(vlEnt, FicheroDestino, True)
                System.Diagnostics.Process.Start(FicheroDestino)

            End If
            DetenerEspera(Me.ParentForm)

            MsgBox(vlRet, MsgBoxStyle.Information, "Generación Cartas a Socios/Entidades")
        Catch ex As Exception
            DetenerEspera(Me.ParentForm)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atención")
        End Try

    End Sub


    ''' <summary>
    ''' Generates a report in "INFORME" mode. Sorting happens before the unticked rows are dropped,
    ''' but ToTable copies the Seleccionar column, so the later removal still applies to the sorted
    ''' copy.
    ''' </summary>
    Private Sub btGenerarInforme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGenerarInforme.Click
        Try

            Esperar(Me.ParentForm, "Generando Informe. Por favor espere.")
            Dim ds2 As DataSet = ds.Copy


            If ds2.Tables("entidades").Select("Seleccionar=True", "", DataViewRowState.CurrentRows).Length = 0 Then
                Throw New Exception("No ha seleccionado ninguna entidad / socio")
            End If

            'Si se ha seleccionado algún orden
            If Not tsddOrdenInformes.ValueIsDbNull AndAlso tsddOrdenInformes.Value <> "" Then

                'tiene SORT (Nombre del campo por el que ordenar)
                Dim clDv As DataView = ds2.Tables("entidades").DefaultView
                clDv.Sort = tsddOrdenInformes.Value
                Dim clDt As New DataTable

                clDt = clDv.ToTable
                clDt.TableName = "entidadesordenadas"
                ds2.Tables.Add(clDt)
                ds2.Tables.Remove("entidades")
                ds2.Tables("entidadesordenadas").TableName = "entidades"

            End If

            ' The model check runs after sorting but before any server contact.
            If tsddModeloInforme.Value.ToString = "" Then
                Throw New Exception("Primero debe seleccionar un modelo")
            End If

            Dim Servidor As ITaltatecSociosNR.ITaltatecSociosNR = ObtieneObjetoServicioNR(dcfg.ServidorActivo.Servidor, dcfg.ServidorActivo.Puerto, dcfg.ConstantesCliente.NombreServicio)
            Dim vlEnt() As Byte = Nothing
            Dim Exten As Exception = Nothing

            For Each dr As DataRow In ds2.Tables("entidades").Select("Seleccionar=false")
                ds2.Tables("entidades").Rows.Remove(dr)
            Next


            ' Report templates come from the GRUPLA.INF group, matched by the N-E:ModeloI control.
            Dim vlPlantilla As DataRow = tsl5.bbdd.ObtienePrimeraFilaMysql(bdTaltatecSocios, "SELECT plantillas.* FROM asajasocios.plantillas inner join enumeraciones on idGrupo=idEnumeracion where enumeraciones.Codigo='GRUPLA.INF' and plantillas.Descripcion='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(clCab.colControles("N-E:ModeloI").text) & "") & "'", Nothing)

            Dim vlRet As String = Servidor.GeneraInformesCartasEmailsEntidades(dsc.idUsuario, "INFORME", vlPlantilla("Codigo").ToString, "", "", "", Nothing, Nothing, True, cbEnviarInformesFormatoPDF.Checked, Now(), ds2, vlEnt, Exten)
            If Exten IsNot Nothing Then
                Throw Exten
            End If
            If vlEnt IsNot Nothing Then
                Dim FicheroDestino As String
                ' Without PDF the extension is the fixed "odt" instead of an enumeration lookup.
                If cbEnviarInformesFormatoPDF.Checked = True Then
                    FicheroDestino = tsl5.Utilidades.ObtieneFicheroAleatorio("pdf")
                Else
                    FicheroDestino = tsl5.Utilidades.ObtieneFicheroAleatorio("odt")
                End If

                tsl5.Utilidades.ByteArrayAFichero(vlEnt, FicheroDestino, True)
                System.Diagnostics.Process.Start(FicheroDestino)

            End If
            DetenerEspera(Me.ParentForm)

            MsgBox(vlRet, MsgBoxStyle.Information, "Generación Informe de Socios/Entidades")
        Catch ex As Exception
            DetenerEspera(Me.ParentForm)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atención")

        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one does not call the service: it inserts one row per mobile
    ''' number into mensajesamoviles.
    ''' </summary>
    Private Sub btEnviarSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEnviarSMS.Click
        Try
            Dim dda As MySql.Data.MySqlClient.MySqlDataAdapter
            Dim cb As MySql.Data.MySqlClient.MySqlCommandBuilder
            Dim dsMensajes As DataSet
            Dim drMensajeNuevo As DataRow
            Dim drMensajes() As DataRow
            Dim drEntidades() As DataRow
            Dim vlDestinatario As String

            Dim cvlCaracteresSMS() As Char
            Dim cvlCaracterSMS As Char
            Dim vlContador As Integer
            'Se obtiene el Array de registros de Borras a insertar
            drMensajes = ds.Tables("entidades").Select("Seleccionar=True", "", DataViewRowState.CurrentRows)

            If drMensajes.Length = 0 Then
                Throw New Exception("No ha seleccionado ninguna entidad / socio")
            End If

            ' A number counts as mobile when it starts with 6 or 7, and any of the three phone
            ' columns qualifies.
            drEntidades = ds.Tables("entidades").Select("Seleccionar=True and (TlfFijo like '6%' or TlfFijo like '7%' or TlfMovil like '6%' or TlfMovil Like '7%' or OtroTlf like '6%' or OtroTlf like '7%')", "", DataViewRowState.CurrentRows)

            If drEntidades.Length = 0 Then
                Throw New Exception("De las entidades/socios seleccionados no hay ninguna con teléfono móvil")
            End If
            ' This is only a warning; processing continues with the entities that have a mobile
            ' number.
            If drMensajes.Length <> drEntidades.Length Then
                MsgBox("Atención. De las " & drMensajes.Length.ToString & " entidades/socios seleccionadas, sólo " & drEntidades.Length.ToString & " tienen teléfono móvil.")
            End If


            'Se obtiene los caracteres del asunto
            cvlCaracteresSMS = tbSMS.Text.ToCharArray

            If cvlCaracteresSMS.Length > 70 Then
                For Each cvlCaracterSMS In cvlCaracteresSMS
                Next
            End If

            ' The wait indicator starts only after the selection checks, but the Catch still
            ' clears it.
            Esperar(Me.ParentForm, "Generando Mensajes. Por favor espere.")

            ' The sender number is the ValorAlfabetico1 of the VAR.NUMMOVSMS enumeration.
            Dim vlRemitente As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='VAR.NUMMOVSMS'", "", 0, False, True, Nothing).Item("ValorAlfabetico1")

            dsMensajes = New DataSet
            ' The adapter's SELECT and TSFillSchema prepare the "mensajes" table that new rows are
            ' added to. The MySqlCommandBuilder supplies the INSERT command that Update uses.
            dda = New MySql.Data.MySqlClient.MySqlDataAdapter("select * from mensajesamoviles", bdTaltatecSocios)
            TSFillSchema(dda, dsMensajes, SchemaType.Mapped, "mensajes", 20000)
            cb = New MySql.Data.MySqlClient.MySqlCommandBuilder(dda)

            For Each drEntidad As DataRow In drEntidades

                ' The three columns are checked independently, so vlContador counts messages, not
                ' entities: TlfMovil "6…" plus OtroTlf "7…" with TlfFijo "9…" gives two rows for
                ' one entity.
                If drEntidad("TlfFijo").ToString.StartsWith("6") = True Or drEntidad("TlfFijo").ToString.StartsWith("7") = True Then
                    drMensajeNuevo = dsMensajes.Tables("mensajes").NewRow

                    drMensajeNuevo("Asunto") = tbSMS.Text
                    drMensajeNuevo("CodigoEntidad") = drEntidad("CodigoEntidad")
                    drMensajeNuevo("FechaCreacion") = Now()
                    drMensajeNuevo("Remitente") = vlRemitente
                    drMensajeNuevo("Destinatario") = drEntidad("TlfFijo")

                    dsMensajes.Tables("mensajes").Rows.Add(drMensajeNuevo)
                    vlContador = vlContador + 1
                End If

                If drEntidad("TlfMovil").ToString.StartsWith("6") = True Or drEntidad("TlfMovil").ToString.StartsWith("7") = True Then
                    drMensajeNuevo = dsMensajes.Tables("mensajes").NewRow

                    drMensajeNuevo("Asunto") = tbSMS.Text
                    drMensajeNuevo("CodigoEntidad") = drEntidad("CodigoEntidad")
                    drMensajeNuevo("FechaCreacion") = Now()
                    drMensajeNuevo("Remitente") = vlRemitente
                    drMensajeNuevo("Destinatario") = drEntidad("TlfMovil")

                    dsMensajes.Tables("mensajes").Rows.Add(drMensajeNuevo)
                    vlContador = vlContador + 1
                End If

                If drEntidad("OtroTlf").ToString.StartsWith("6") = True Or drEntidad("OtroTlf").ToString.StartsWith("7") = True Then
                    drMensajeNuevo = dsMensajes.Tables("mensajes").NewRow

                    drMensajeNuevo("Asunto") = tbSMS.Text
                    drMensajeNuevo("CodigoEntidad") = drEntidad("CodigoEntidad")
                    drMensajeNuevo("FechaCreacion") = Now()
                    drMensajeNuevo("Remitente") = vlRemitente
                    drMensajeNuevo("Destinatario") = drEntidad("OtroTlf")

                    dsMensajes.Tables("mensajes").Rows.Add(drMensajeNuevo)
                    vlContador = vlContador + 1
                End If
            Next
            ' Nothing is written until this call, which inserts every added row. A failure while
            ' building the rows therefore writes nothing.
            dda.Update(dsMensajes, "mensajes")
            DetenerEspera(Me.ParentForm)
            ' The count shown is the number of rows built above.
            MsgBox("Se han generado " & vlContador.ToString & " mensajes.", MsgBoxStyle.Information, "Atención")
        Catch ex As Exception
            DetenerEspera(Me.ParentForm)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atención")
        End Try
    End Sub
End Class
