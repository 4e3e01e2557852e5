' Reacts to events of the member form's header. After a header field gets a value, it fills
' dependent fields, turns enumeration descriptions into their ids, checks or derives the IBAN
' prefix, and assigns a free member number. After a save, it writes an entity history entry. New
' records get a plain insert, while existing ones get an XML snapshot of dsCopia stored as a file
' and linked from a history row. F2 opens an entity lookup window. All handlers read and write the
' shared current header row clCab.drCabeceraActual.
Imports C1.Win.C1TrueDBGrid
Imports System.Data.Common
Imports System.Xml
Imports System.IO
Imports System.Data.Entity
Imports System.Data.SqlClient

Partial Public Class frmSocios
    Inherits cablin.tsFormulario
    'Datos de conexión a la bbdd  

#Region "Eventos Cabecera"
    ''' <summary>
    ''' The field is chosen by the upper-cased NBD value of the sender's tag. Any exception,
    ''' including a lookup that returns no row and is then indexed, is only shown in a message box,
    ''' so the edit itself is not undone.
    ''' </summary>
    Private Sub clCab_DespuesAsignarValor(ByVal sender As Object) Handles clCab.DespuesAsignarValor
        Try
            Select Case cablin.clFuncionesGenericas.Ttag(sender.TAG, "NBD").ToUpper
                Case "PROVINCIA"
                Case "NACION"
                    ' The comparison is exact and case-sensitive, so any nation text other than
                    ' "ESPAÑA" clears the comarca field.
                    If sender.TEXT <> "ESPAÑA" Then
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:COMARCA", "", False, True, False)
                    End If
                ' A change to any of the four account parts reloads the bank by its code and
                ' refreshes the name and BIC. The code is escaped before it is placed in the
                ' filter text.
                Case "CUENTABANCARIA", "CODIGOBANCO", "CODIGOOFICINABANCO", "DIGITOCONTROLCUENTA"
                    If clCab.drCabeceraActual("CodigoBanco") <> "" Then
                        Dim dr As DataRow = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "Bancos", "Codigo='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(clCab.drCabeceraActual("CodigoBanco") & "")) & "'", "", 0, False, True, Nothing)
                        If dr IsNot Nothing Then
                            clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:NOMBREBANCO", dr("Nombre"), False, True, False)
                            clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:BIC", dr("BIC"), False, True, False)
                            ' An obsolete bank only triggers a warning. Its name and BIC are still
                            ' copied.
                            If dr("Obsoleto") = 1 Then
                                MsgBox("Atención el banco está obsoleto.", MsgBoxStyle.Exclamation, "Atención")
                            End If
                        End If
                    End If
                ' Nothing is checked until all four account parts are filled. And is not
                ' short-circuiting, so all four comparisons are always evaluated.
                Case "PREFIJOIBAN"
                    If clCab.drCabeceraActual("CodigoBanco") <> "" _
                        And clCab.drCabeceraActual("CodigoOficinaBanco") <> "" _
                        And clCab.drCabeceraActual("DigitoControlCuenta") <> "" _
                        And clCab.drCabeceraActual("CuentaBancaria") <> "" Then
                        If clCab.drCabeceraActual("PrefijoIBAN") <> "" Then
                            ' A typed prefix must be exactly four characters long. Only its first
                            ' two are passed on as the country code.
                            If clCab.drCabeceraActual("PrefijoIBAN").ToString.Length <> 4 Then
                                MsgBox("El Código IBAN es erróneo")
                            Else
                                ' The IBAN is recomputed from the typed country and the account
                                ' parts, and only its first four characters are compared. For
                                ' example, a typed "ES00" is checked by computing with "ES" and
                                ' comparing the result's start with "ES00". A mismatch only warns
                                ' and leaves the typed value in place.
                                Dim strTotalIBAN As String = tsl5.Bancos.Genericas.CalcularIBAN(clCab.drCabeceraActual("PrefijoIBAN").ToString.Substring(0, 2), clCab.drCabeceraActual("CodigoBanco").ToString, clCab.drCabeceraActual("CodigoOficinaBanco").ToString, clCab.drCabeceraActual("DigitoControlCuenta").ToString, clCab.drCabeceraActual("CuentaBancaria").ToString).Substring(0, 4)
                                If strTotalIBAN <> clCab.drCabeceraActual("PrefijoIBAN").ToString Then
                                    MsgBox("El Código IBAN es erróneo")
                                End If
                            End If
                        Else
                            ' With no typed prefix, Spain ("ES") is assumed, and the first four
                            ' characters of the computed IBAN are stored as the prefix.
                            Dim strTotalIBAN As String = tsl5.Bancos.Genericas.CalcularIBAN("ES", clCab.drCabeceraActual("CodigoBanco").ToString, clCab.drCabeceraActual("CodigoOficinaBanco").ToString, clCab.drCabeceraActual("DigitoControlCuenta").ToString, clCab.drCabeceraActual("CuentaBancaria").ToString).Substring(0, 4)
                            clCab.AsignaValorAFila(clCab.drCabeceraActual, "PrefijoIBAN", strTotalIBAN.Substring(0, 4), True, True, False)
                        End If
                    End If
                ' The description is resolved inside group TIPSOC. A non-member gets its member
                ' number cleared and its payment method forced to FORPAG.CD. Any other type only
                ' receives a number when it has none yet.
                Case "N-E:TIPOSOCIO"
                    If sender.value.ToString <> "" Then
                        Dim dr As DataRow = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Descripcion='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(sender.value.ToString) & "' and grupo='TIPSOC'", "", 0, False, True, Nothing)
                        clCab.drCabeceraActual("idTipoSocio") = dr("idenumeracion")
                        If dr("Codigo") = "TIPSOC.NOSOCIO" Then
                            clCab.AsignaValorAFila(clCab.drCabeceraActual, "NumeroSocio", DBNull.Value, True, True, False)

                            Dim dre As DataRow = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Codigo='FORPAG.CD'", "", 0, False, True, Nothing)
                            ' Both the visible description and the hidden id are set, so the
                            ' payment field and idFormaPago stay consistent.
                            clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:FORMAPAGO", dre("descripcion"), False, True, False)
                            clCab.drCabeceraActual("idFormaPago") = dre("idenumeracion")

                        ElseIf clCab.drCabeceraActual("NumeroSocio").ToString = "" Then
                            ' The candidate number comes from constant K.SOC, left-padded with
                            ' zeros to six characters. For example, 42 becomes "000042".
                            Dim strNumeroSocio As String = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "constantesl", "COD='K.SOC'", "VAN", 1, False, True, Nothing)("VAN").ToString.PadLeft(6, "0"c)
                            Dim dr1 As DataRow
                            dr1 = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "entidades", "NumeroSocio='" & strNumeroSocio & "'", "", 0, False, True, Nothing)
                            Dim i As Integer = 1
                            ' While an entity already holds the candidate, the constant is read
                            ' again with i raised by one and the fourth flag set to True. The loop
                            ' ends only when no entity row has that number.
                            While dr1 IsNot Nothing
                                i = i + 1
                                strNumeroSocio = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "constantesl", "COD='K.SOC'", "VAN", i, True, True, Nothing)("VAN").ToString.PadLeft(6, "0"c)
                                dr1 = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "entidades", "NumeroSocio='" & strNumeroSocio & "'", "", 0, False, True, Nothing)
                            End While
                            clCab.AsignaValorAFila(clCab.drCabeceraActual, "NumeroSocio", strNumeroSocio, True, True, False)
                        End If
                    End If
                ' The same pattern is used for cause of leaving, payment method and payment split.
                ' The description is resolved within its own group, and an empty value stores
                ' DBNull as the id.
                Case "N-E:CAUSABAJA"
                    If sender.value.ToString <> "" Then
                        Dim dr As DataRow = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Descripcion='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(sender.value.ToString) & "' and grupo='CAUBAJ'", "", 0, False, True, Nothing)
                        clCab.drCabeceraActual("idCausaBaja") = dr("idenumeracion")
                    Else
                        clCab.drCabeceraActual("idCausaBaja") = System.DBNull.Value
                    End If
                Case "N-E:FORMAPAGO"
                    If sender.value.ToString <> "" Then
                        Dim dr As DataRow = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Descripcion='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(sender.value.ToString) & "' and grupo='FORPAG'", "", 0, False, True, Nothing)
                        clCab.drCabeceraActual("idFormaPago") = dr("idenumeracion")
                    Else
                        clCab.drCabeceraActual("idFormaPago") = System.DBNull.Value
                    End If
                Case "N-E:FRACCIONAMIENTOPAGO"
                    If sender.value.ToString <> "" Then
                        Dim dr As DataRow = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Descripcion='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(sender.value.ToString) & "' and grupo='TIPFRA'", "", 0, False, True, Nothing)
                        clCab.drCabeceraActual("idFraccionamientoPago") = dr("idenumeracion")
                    Else
                        clCab.drCabeceraActual("idFraccionamientoPago") = System.DBNull.Value
                    End If
                ' For a DNI with a document already typed, the document is rewritten through
                ' CalculoLetraCif. The SDI type clears the document. The type id is stored in both
                ' cases.
                Case "N-E:TIPODI"
                    If sender.value.ToString <> "" Then
                        Dim dr As DataRow = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Descripcion='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(sender.value.ToString) & "' and grupo='TIPDI'", "", 0, False, True, Nothing)
                        Select Case dr("Codigo")
                            Case "TIPDI.DNI"
                                If clCab.drCabeceraActual("DocumentoIdentidad").ToString <> "" Then
                                    clCab.AsignaValorAFila(clCab.drCabeceraActual, "DocumentoIdentidad", cablin.clFuncionesGenericas.CalculoLetraCif(CStr(clCab.drCabeceraActual("DocumentoIdentidad"))), True, True, False)
                                End If
                            Case "TIPDI.SDI"
                                clCab.AsignaValorAFila(clCab.drCabeceraActual, "DocumentoIdentidad", DBNull.Value, True, True, False)
                        End Select
                        clCab.drCabeceraActual("idTipodocumentoidentidad") = dr("idenumeracion")
                    Else
                        clCab.drCabeceraActual("idTipodocumentoidentidad") = System.DBNull.Value
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after the header is stored. Only the NUEVO and EXISTE states write history, and any
    ''' other state does nothing.
    ''' </summary>
    Private Sub clCab_DespuesDeAlmacenar(ByRef Salir As Boolean, ByVal Simulacion As Boolean) Handles clCab.DespuesDeAlmacenar
        ''Añadir el historial de entidades
        Select Case clCab.Estado
            Case "NUEVO"
                ' The alta detail joins the member-type text with the registration date in
                ' Spanish, and then repeats that date after "Nueva:".
                InsertaHistoricoEntidades(bdTaltatecSocios, clCab.drCabeceraActual("CodigoEntidad"), "TIPHIS.ALTA", _
                  "Tipo: " & clCab.colControles("N-E:TipoSocio").value & tsl5.Utilidades.FechaEnCastellano(clCab.drCabeceraActual("FechaAlta")) _
                  & " Nueva: " & tsl5.Utilidades.FechaEnCastellano(clCab.drCabeceraActual("FechaAlta")), dsc.idUsuario)
            Case "EXISTE"
                ''Calculamos el tipo de archivo
                Dim bd As New BBDDTaltatecSocios.asajasociosEntities(dcn.BasesDatos(0))
                ' First throws if either enumeration code is missing. This handler has no Try, so
                ' that exception propagates to the caller.
                Dim idTipoFichero As Integer = (From en As BBDDTaltatecSocios.enumeraciones In bd.enumeraciones Where en.Codigo = "TIPFIC.XMLMOD").First.idenumeracion
                Dim idTipoHistorico As Integer = (From en As BBDDTaltatecSocios.enumeraciones In bd.enumeraciones Where en.Codigo = "TIPHIS.XMLMOD").First.idenumeracion
                Dim file As New BBDDTaltatecSocios.ficheros
                file.Descripcion = "Modificación de entidad"
                Dim ms As New MemoryStream
                ' The stored file bodies are replaced by their SHA1 hashes in a new HASHFichero
                ' column. The Fichero column is then removed, so the XML snapshot records which
                ' files existed without carrying their bytes.
                dsCopia.Tables("historicoentidades").Columns.Add("HASHFichero", GetType(String))
                For Each dr In dsCopia.Tables("historicoentidades").Rows
                    If dr("Fichero") IsNot DBNull.Value Then
                        dr("HASHFichero") = tsl5.crypt.SHA1(dr("Fichero"))
                    End If
                Next
                dsCopia.Tables("historicoentidades").Columns.Remove("Fichero")
                ' The whole dsCopia dataset, after that change, is serialised to memory and
                ' becomes the content of the new file row.
                dsCopia.WriteXml(ms)
                file.Fichero = ms.ToArray
                file.Fecha = Now
                file.idTipo = idTipoFichero
                file.NombreFichero = "MOD-" & clCab.drCabeceraActual("CodigoEntidad") & ".xml"
                bd.AddToficheros(file)
                ' The file is saved first so that its generated idFichero is available to link
                ' from the history row below.
                bd.SaveChanges()
                Dim historico As New BBDDTaltatecSocios.historicoentidades
                historico.codigoentidad = clCab.drCabeceraActual("CodigoEntidad")
                historico.Detalle = "Modificación de entidad"
                historico.NombreFichero = file.NombreFichero
                historico.Fecha = Now
                historico.idUsuario = dsc.idUsuario
                ' The history row points to the file just saved and reuses its MOD-<code>.xml
                ' name.
                historico.idFicheroAsociado = file.idFichero
                historico.idTipo = idTipoHistorico
                bd.AddTohistoricoentidades(historico)
                bd.SaveChanges()
        End Select
    End Sub

    ''' <summary>
    ''' F2 first sends the form the "6" key action, then opens an entity search window over
    ''' entidades keyed on codigoentidad.
    ''' </summary>
    Private Sub clCab_DespuesFPulsado(ByVal Tecla As String) Handles clCab.DespuesFPulsado
        Select Case Tecla
            Case "2"
                clCab.Formulario_FPulsado("6", Me, True)
                Dim frm As New frmVenEntidades()
                Dim clven As cablin.clVentana = New cablin.clVentana(clCabecera, "entidades", frm, bdTaltatecSocios, "*", "entidades", "", "", "codigoentidad", False, Nothing)
                frm.clven = clven
                clven.Abre_Ventana("enumeraciones", "*")
                ' An empty return value means nothing was chosen, and the header is left
                ' unchanged.
                If clven.sValorRetorno <> "" Then
                    ' The chosen code is typed into the focused CodigoEntidad control. MueveCursor
                    ' then moves the cursor on from there.
                    clCab.colControles("CodigoEntidad").focus()
                    clCab.colControles("CodigoEntidad").text = clven.sValorRetorno
                    clCab.MueveCursor()
                End If
        End Select
    End Sub
#End Region
End Class
