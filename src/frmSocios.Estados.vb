' Reacts to each change of clCab.Estado by setting which toolbar buttons are enabled and by
' filling the current header row and its child tables with values read from the database. In "S/I"
' receipt generation and member change are disabled. In "NUEVO" the record gets default payment
' settings and a first information-to-receive row. In "EXISTE" the loaded data is copied into
' dsCopia, stored ids are turned into descriptions, display columns are filled in the child
' tables, and warnings about the member's status are shown unless bNomostrarAlerta suppresses them
' once. Any exception ends the handler with a message box.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Common
Imports MySql.Data.MySqlClient
Imports cablin
Imports ClosedXML
Imports ClosedXML.Excel
Imports System.Windows.Forms
Imports C1.Win.C1Input
Imports cablin.clFuncionesGenericas
Imports cablin.clFuncionesBBDDMySQL
Imports System.Windows.Forms.CurrencyManager
Imports BBDDTaltatecSocios

Partial Public Class frmSocios
    Inherits tsFormulario

    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado

        Try
            ' The search button is enabled in every state, including states not listed below,
            ' which change nothing else.
            tlbBarraGenerica.tlbBuscar.Enabled = True
            Select Case clCab.Estado
                Case "S/I"
                    tlbBarraGenerica.tlbGenerarRecibos.Enabled = False
                    ' The optional buttons are only touched when visible, so a hidden button keeps
                    ' whatever Enabled value it already had.
                    If tlbBarraGenerica.tlbCambiarSocio.Visible Then tlbBarraGenerica.tlbCambiarSocio.Enabled = False
                    If tlbBarraGenerica.tlbODT.Visible Then tlbBarraGenerica.tlbODT.Enabled = False

                Case "NUEVO"
                    If tlbBarraGenerica.tlbCambiarSocio.Visible Then tlbBarraGenerica.tlbCambiarSocio.Enabled = False
                    If tlbBarraGenerica.tlbODT.Visible Then tlbBarraGenerica.tlbODT.Enabled = True

                    tlbBarraGenerica.tlbGenerarRecibos.Enabled = True

                    ' A new member starts with the FORPAG.DOMICILIACION payment form; both the
                    ' description shown and the id stored are taken from the same enumeration row.
                    Dim drEnumeracionFP As DataRow = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Codigo='FORPAG.DOMICILIACION'", "", 0, False, True, Nothing)
                    clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:FORMAPAGO", drEnumeracionFP("descripcion"), False, True, False)
                    clCab.AsignaValorAFila(clCab.drCabeceraActual, "idFormaPago", drEnumeracionFP("idenumeracion"), True, False, False)


                    ' The default fractionation is TIPFRA.ANUAL, filled in the same way as the
                    ' payment form.
                    Dim drEnumeracionToTa As DataRow = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Codigo='TIPFRA.ANUAL'", "", 0, False, True, Nothing)
                    clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:FRACCIONAMIENTOPAGO", drEnumeracionToTa("descripcion"), False, True, False)
                    clCab.AsignaValorAFila(clCab.drCabeceraActual, "idFraccionamientoPago", drEnumeracionToTa("idenumeracion"), True, False, False)

                    ' Adds one TIPIAR.BOLETIN row to the information-to-receive table, linked to
                    ' the new header through codigoentidad, so it must run after the header row
                    ' exists.
                    Dim drInformacionARecibirBoletin As DataRow = clCab.dsDatos.Tables("informacionarecibir").NewRow
                    Dim drInformacionARecibirBoletinEnumeracion As DataRow = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Codigo='TIPIAR.BOLETIN'", "", 0, False, True, Nothing)
                    drInformacionARecibirBoletin.Item("idTipoInformacion") = drInformacionARecibirBoletinEnumeracion.Item("idenumeracion")
                    drInformacionARecibirBoletin.Item("Descripcion") = drInformacionARecibirBoletinEnumeracion.Item("descripcion")
                    drInformacionARecibirBoletin.Item("codigoentidad") = clCab.drCabeceraActual.Item("codigoentidad")
                    clCab.dsDatos.Tables("InformacionARecibir").Rows.Add(drInformacionARecibirBoletin)


                Case "EXISTE"
                    ' The copy is taken before any of the display values below are written, so
                    ' dsCopia holds the data as it was loaded.
                    dsCopia = clCab.dsDatos.Copy()
                    If tlbBarraGenerica.tlbCambiarSocio.Visible Then tlbBarraGenerica.tlbCambiarSocio.Enabled = True
                    If tlbBarraGenerica.tlbODT.Visible Then tlbBarraGenerica.tlbODT.Enabled = True
                    Dim drEnumeraciones As DataRow = Nothing
                    ' drEnumeraciones stays Nothing when idTipoSocio is null; its later use is
                    ' guarded by the same null test, so both must be changed together.
                    If Not clCab.drCabeceraActual.Item("idTipoSocio") Is DBNull.Value Then drEnumeraciones = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual.Item("idtiposocio").ToString(), "", 0, False, True, Nothing)

                    tlbBarraGenerica.tlbGenerarRecibos.Enabled = True

                    ' Comprobamos si el banco existe. Así aunque no tenga el codigo de banco lo dejamos guardar
                    Dim drBanco As DataRow = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "Bancos", "Codigo='" & MySqlHelper.EscapeString(clCab.drCabeceraActual.Item("CodigoBanco").ToString()) & "'", "", 0, False, True, Nothing)

                    ' When no bank matches the code, the bank name and BIC are left as they were
                    ' and the record can still be saved.
                    If Not drBanco Is Nothing Then
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:NOMBREBANCO", drBanco.Item("Nombre"), False, True, False)
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:BIC", drBanco.Item("BIC"), False, True, False)
                    End If

                    ' Añadir dos campos calculados
                    For Each dr In clCab.dsDatos.Tables("miembrosorganos").Rows
                        ' Fixed text for the link column that opens more details for each row.
                        dr("Detalles") = "Más Detalles"
                    Next

                    For Each dr In clCab.dsDatos.Tables("recibos").Rows
                        dr("Detalles") = "Más Detalles"
                        ' Appending the descending order to the filter puts the movement with the
                        ' highest idmovimiento first, and that row is used as the receipt's latest
                        ' movement.
                        Dim drUltimoMovimiento As DataRow = clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "movimientosrecibos", "CodigoRecibo='" & MySqlHelper.EscapeString(dr("CodigoRecibo").ToString()) & "' ORDER BY idmovimiento DESC", "", 0, False, True, Nothing)
                        ' Receipts with no movements keep whatever UltimoMovimiento value they
                        ' already had.
                        If drUltimoMovimiento IsNot Nothing Then dr("UltimoMovimiento") = clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & drUltimoMovimiento.Item("idTipoMovimiento"), "", 0, False, True, Nothing).Item("descripcion")
                    Next

                    ' Pending receipts get the same treatment as the receipts table above.
                    For Each dr In clCab.dsDatos.Tables("recibospendientes").Rows
                        dr("Detalles") = "Más Detalles"
                        Dim drUltimoMovimiento As DataRow = clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "movimientosrecibos", "CodigoRecibo='" & MySqlHelper.EscapeString(dr("CodigoRecibo").ToString()) & "' ORDER BY idmovimiento DESC", "", 0, False, True, Nothing)
                        If drUltimoMovimiento IsNot Nothing Then dr("UltimoMovimiento") = clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & drUltimoMovimiento.Item("idTipoMovimiento"), "", 0, False, True, Nothing).Item("descripcion")
                    Next

                    For Each dr In clCab.dsDatos.Tables("historicoentidades").Rows
                        ' A stored file with fewer than 5 bytes counts as not assigned. For
                        ' example, a 3-byte value shows "Aún no asignado" and a 2,000-byte value
                        ' shows "Abrir adjunto".
                        If dr("Fichero") IsNot DBNull.Value Then
                            Dim fichero As Byte() = dr("Fichero")
                            If fichero.Length < 5 Then
                                dr("VerFicheroAdjunto") = "Aún no asignado"
                            Else
                                dr("VerFicheroAdjunto") = "Abrir adjunto"
                            End If
                        ElseIf dr("idFicheroAsociado") Is DBNull.Value OrElse dr("idFicheroAsociado") = 0 Then
                            dr("VerFicheroAdjunto") = "Aún no asignado"
                        Else
                            dr("VerFicheroAdjunto") = "Abrir adjunto"
                        End If
                        dr("AdjuntarFichero") = "Adjuntar"
                        ' NumeroFichero mirrors idhistorico as text, giving each historical row a
                        ' visible identifier.
                        dr("NumeroFichero") = dr("idhistorico").ToString()

                    Next

                    ' Sacamos la comarca si procede
                    If clCab.drCabeceraActual("CodigoMunicipio").ToString() <> "" Then
                        ' The comarca is found through two lookups, municipality first and then
                        ' comarca. A missing row or a null CodigoComarca at either step leaves
                        ' N-E:Comarca unchanged.
                        Dim drCodigoPostal As DataRow = clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "municipios", "CodigoMunicipio='" & MySqlHelper.EscapeString(clCab.drCabeceraActual("CodigoMunicipio").ToString()) & "'", "", 0, False, True, Nothing)
                        If Not drCodigoPostal Is Nothing Then
                            If drCodigoPostal("CodigoComarca") IsNot DBNull.Value Then
                                Dim drComarca As DataRow = clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "comarcas", "CodigoComarca='" & MySqlHelper.EscapeString(drCodigoPostal("CodigoComarca").ToString()) & "'", "", 0, False, True, Nothing)
                                If Not drComarca Is Nothing Then
                                    clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:Comarca", drComarca("Nombre"), False, True, False)
                                End If
                            End If
                        End If
                    End If

                    ' Each of the following blocks turns a stored enumeration id into its
                    ' description for display, and skips the field when the id is null.
                    If Not clCab.drCabeceraActual.Item("idFormaPago") Is DBNull.Value Then
                        Dim drFormaPago As DataRow = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual.Item("idformapago").ToString(), "", 0, False, True, Nothing)
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:FormaPago", drFormaPago.Item("Descripcion"), False, True, False)
                    End If

                    If Not clCab.drCabeceraActual.Item("idFraccionamientoPago") Is DBNull.Value Then
                        Dim drFraccionamientoPago As DataRow = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual.Item("idfraccionamientopago").ToString(), "", 0, False, True, Nothing)
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:FraccionamientoPago", drFraccionamientoPago.Item("Descripcion"), False, True, False)
                    End If


                    If Not clCab.drCabeceraActual.Item("idTipoSocio") Is DBNull.Value Then
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:TipoSocio", drEnumeraciones.Item("Descripcion"), False, True, False)
                    End If

                    If Not clCab.drCabeceraActual.Item("idTipoDocumentoIdentidad") Is DBNull.Value Then
                        Dim drTipoDI As DataRow = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual.Item("idtipodocumentoidentidad").ToString(), "", 0, False, True, Nothing)
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:TipoDI", drTipoDI.Item("Descripcion"), False, True, False)
                    End If

                    If Not clCab.drCabeceraActual.Item("idCausaBaja") Is DBNull.Value Then
                        Dim drCausaBaja As DataRow = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual.Item("idCausaBaja").ToString(), "", 0, False, True, Nothing)
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:CausaBaja", drCausaBaja.Item("Descripcion"), False, True, False)
                    End If


                    ' A filled FechaBaja shows the member-left alert, with the cause added when
                    ' idCausaBaja is set. When bNomostrarAlerta is True, the alert is skipped once
                    ' and the flag is reset, so the next load will alert again.
                    If Not clCab.drCabeceraActual.Item("FechaBaja") Is DBNull.Value Then
                        If Not bNomostrarAlerta Then
                            Dim drCausaBaja As DataRow = Nothing
                            If Not clCab.drCabeceraActual.Item("idCausaBaja") Is DBNull.Value Then drCausaBaja = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual.Item("idCausaBaja"), "", 0, False, True, Nothing)
                            Dim fMensaje As New frmAlerta
                            fMensaje.Mensaje.Text = "El Socio está dado de baja" & If(drCausaBaja Is Nothing, "", " por " & drCausaBaja.Item("descripcion").ToString())
                            fMensaje.ShowDialog()
                        Else
                            bNomostrarAlerta = False
                        End If

                    Else
                        If Not bNomostrarAlerta Then
                            ' Comprobamos los recibos no pagados
                            Dim DTrecibos As DataTable = clFuncionesGenericas.LeeRegistrosMYSQL(bdTaltatecSocios, "recibos", "codigoentidad='" & MySqlHelper.EscapeString(clCab.drCabeceraActual.Item("CodigoEntidad").ToString()) & "' and FechaPago is null and FechaAnulacion is null", "", True)
                            Dim MovimientoDevuelto As String = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.DEVBAN'", "", 0, False, True, Nothing)("idenumeracion")
                            Dim MovimientoNoPagado As String = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.CDPP'", "", 0, False, True, Nothing)("idenumeracion")
                            For Each drRecibo In DTrecibos.Rows
                                ' The first receipt with a MOVREC.DEVBAN or MOVREC.CDPP movement
                                ' triggers the alert and ends the loop, so at most one alert is
                                ' shown however many receipts qualify.
                                If clFuncionesGenericas.LeeRegistrosMYSQL(bdTaltatecSocios, "movimientosrecibos", "CodigoRecibo='" & MySqlHelper.EscapeString(drRecibo("CodigoRecibo").ToString()) & "' and (idTipoMovimiento=" & MovimientoDevuelto.ToString() & " or idTipoMovimiento=" & MovimientoNoPagado.ToString() & ")", "", True).Rows.Count > 0 Then
                                    Dim fMensaje As New frmAlerta
                                    fMensaje.Mensaje.Text = "El Socio tiene recibos devueltos o no pagados."
                                    fMensaje.ShowDialog()
                                    Exit For
                                End If

                            Next

                        Else
                            ' The other branch resets the flag in the same way, so one suppression
                            ' covers a single EXISTE load whether or not the member has left.
                            bNomostrarAlerta = False
                        End If

                    End If
                    ' Cargamos las entidades de las que es representante

                    Dim strMensaje As String = ""
                    ' Keeps only the memberships whose parent entity is not the member itself.
                    ' These are the entities the member represents.
                    Dim drMiembrodeRepresentativos As DataRow() = clCab.dsDatos.Tables("miembrode").Select("CodigoEntidadPadre<>'" & clCab.drCabeceraActual.Item("CodigoEntidad") & "'")
                    For Each drMiembrode As DataRow In drMiembrodeRepresentativos
                        strMensaje &= "; " & drMiembrode("RazonSocial")
                    Next
                    If strMensaje <> "" Then

                        ' Each name was added with a leading "; ", so Substring(2) removes only
                        ' the first separator. For example, entities A and B build "; A; B" and
                        ' store "A; B".
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:Miembrode", strMensaje.Substring(2), False, True, False)
                    End If

            End Select

        Catch ex As Exception

            ' Steps after the failing one are skipped, so the toolbar and the row may be left
            ' partly updated.
            MsgBox(ex.Message, , "Error")
        End Try

    End Sub


End Class
