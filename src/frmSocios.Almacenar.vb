' Checks and tidies a member record before it is stored, and writes history entries for the
' changes made to an existing one. Before the header is saved, the header handler normalises empty
' fields to null, runs the mandatory-field and bank-data checks, and then works by form state. For
' an existing entity it compares the form with the stored row and logs the differences. For a new
' member it picks a free member number. Setting the ByRef Cancelar flag aborts the save, and so
' does any exception, which is caught at the end. Before the line tables are saved, the second
' handler clears placeholder values in them, table by table.
#Region " Imports "

Imports MySql.Data.MySqlClient
Imports tsl5.Utilidades.BBDD
Imports System.Xml.Xsl
Imports cablin.Integracion.Transformaciones
Imports cablin.Integracion
Imports cablin.clFuncionesGenericas
Imports tsl5.Bancos
Imports tsl5.Utilidades
Imports cablin.Integracion.Datos
Imports System.Data.Entity

#End Region

Partial Public Class frmSocios
    Inherits cablin.tsFormulario

#Region " Declaraciones "

    ''' <summary>
    ''' Set only in the NUEVO branch, just before the member number is recalculated, so it keeps the
    ''' number the form showed before the save replaced it.
    ''' </summary>
    Private sNumeroSocioAntesAlmacenar As Object

#End Region

#Region " Eventos "

    ''' <summary>
    ''' Every failed check sets Cancelar and leaves at once, so later checks never see a record that
    ''' already failed. Exceptions from any lookup or parse end in the Catch below, which also
    ''' cancels.
    ''' </summary>
    Private Sub clCab_AntesDeAlmacenarCabecera(ByRef Cancelar As Boolean, ByVal Simulacion As Boolean) Handles clCab.AntesDeAlmacenarCabecera
        Try
            ' The member type is read once and reused below. Every code except TIPSOC.NOSOCIO
            ' counts as a member, which makes the payment fields mandatory.
            Dim drTipo As DataRow = Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual("idTipoSocio"))
            Dim bEsSocio = drTipo("Codigo") <> "TIPSOC.NOSOCIO"

            '/// Se hace esto porque si no el control tsNumero devuelve un '0' en lugar de null
            If clCab.drCabeceraActual("RazonSocial").ToString.Trim = "" Then clCab.drCabeceraActual("RazonSocial") = DBNull.Value
            If clCab.drCabeceraActual("DocumentoIdentidad").ToString.Trim = "" Then clCab.drCabeceraActual("DocumentoIdentidad") = DBNull.Value
            ' Normalising to DBNull must happen before the checks below, because they test only
            ' for DBNull; an id left as 0 would pass them as if it were filled in.
            If clCab.drCabeceraActual("idFormaPago").ToString.Trim = "0" Then clCab.drCabeceraActual("idFormaPago") = DBNull.Value
            If clCab.drCabeceraActual("idFraccionamientoPago").ToString.Trim = "0" Then clCab.drCabeceraActual("idFraccionamientoPago") = DBNull.Value
            If clCab.drCabeceraActual("idCausaBaja").ToString.Trim = "0" Then clCab.drCabeceraActual("idCausaBaja") = DBNull.Value

            ' Together with the next block, this forces FechaBaja and idCausaBaja to be either
            ' both filled or both empty.
            If clCab.drCabeceraActual("FechaBaja") IsNot DBNull.Value Then
                If clCab.drCabeceraActual("idCausaBaja") Is DBNull.Value Then
                    Cancelar = True : MsgBox("La causa de la baja es obligatoria si se ha rellenado la fecha", MsgBoxStyle.Critical, "Atención") : Exit Sub
                End If
            End If

            If clCab.drCabeceraActual("idCausaBaja") IsNot DBNull.Value Then
                If clCab.drCabeceraActual("FechaBaja") Is DBNull.Value Then
                    Cancelar = True : MsgBox("La fecha de la baja es obligatoria si se ha rellenado la causa", MsgBoxStyle.Critical, "Atención") : Exit Sub
                End If
            End If

            ' Document identity may be left empty only when the chosen document type's enumeration
            ' code is TIPDI.SDI.
            If clCabecera.drCabeceraActual("DocumentoIdentidad") Is DBNull.Value Then
                If Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCabecera.drCabeceraActual("idTipoDocumentoIdentidad"))("Codigo") <> "TIPDI.SDI" Then
                    Cancelar = True : MsgBox("El campo documento de identidad es obligatorio", MsgBoxStyle.Critical, "Atención") : Exit Sub
                End If
            End If

            '/// Forma de pago y fraccionamiento obligatorio para los socios
            If clCab.drCabeceraActual("idFraccionamientoPago") Is DBNull.Value And bEsSocio Then Cancelar = True : MsgBox("El tipo de fraccionamiento de pago es obligatorio para los socios.", MsgBoxStyle.Critical, "Atención") : Exit Sub
            If clCab.drCabeceraActual("idFormaPago") Is DBNull.Value And bEsSocio Then Cancelar = True : MsgBox("La forma de pago es obligatoria para los socios.", MsgBoxStyle.Critical, "Atención") : Exit Sub


            ' The id of the direct-debit payment form is looked up by code. If that enumeration
            ' row is missing, indexing the Nothing result throws, the Catch shows the message and
            ' the save is cancelled.
            Dim lForma As Integer = Lee_Registro(bdTaltatecSocios, "enumeraciones", "codigo='FORPAG.DOMICILIACION'")("idenumeracion")
            ' Bank data is checked only when the payment form is direct debit; other payment forms
            ' skip the whole block.
            If clCab.drCabeceraActual("idformapago") IsNot DBNull.Value AndAlso clCab.drCabeceraActual("idformapago") = lForma Then
                '/// Si es domiciliado: o pone todos los datos o ninguno, no pueden estar a medias
                If clCab.drCabeceraActual("DigitoControlCuenta").ToString = "" _
                Or clCab.drCabeceraActual("CodigoBanco").ToString = "" _
                Or clCab.drCabeceraActual("CodigoOficinaBanco").ToString = "" _
                Or clCab.drCabeceraActual("CuentaBancaria").ToString = "" _
                Or clCab.drCabeceraActual("PrefijoIBAN").ToString = "" Then
                    '/// Falta algún dato bancario
                    If MsgBox("Los datos bancarios son obligatorios para esta forma de pago ¿Desea continuar almacenando?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Atención") = MsgBoxResult.No Then
                        ' Missing bank data is only a warning: answering Yes continues with the
                        ' partial data, and only No cancels.
                        Cancelar = True : Exit Sub
                    End If
                End If

                ' The control-digit check runs as soon as any single bank field has a value, even
                ' if others are empty.
                If clCab.drCabeceraActual("CodigoBanco").ToString <> "" _
                Or clCab.drCabeceraActual("CodigoOficinaBanco").ToString <> "" _
                Or clCab.drCabeceraActual("DigitoControlCuenta").ToString <> "" _
                Or clCab.drCabeceraActual("CuentaBancaria").ToString <> "" _
                Or clCab.drCabeceraActual("PrefijoIBAN").ToString <> "" Then

                    ' Prefixing "0" lets an empty field parse as 0 instead of throwing, so ""
                    ' becomes "0" and then 0. The account number is parsed as Double because
                    ' Integer cannot hold a value such as 9999999999. Non-numeric text throws a
                    ' FormatException, which cancels the save through the Catch.
                    Dim sDigCntrlCta As String = tsl5.Bancos.Genericas.CalcularDigitoControlBancario(Integer.Parse("0" & clCab.drCabeceraActual("CodigoBanco")), Integer.Parse("0" & clCab.drCabeceraActual("CodigoOficinaBanco")), Double.Parse("0" & clCab.drCabeceraActual("CuentaBancaria")))
                    '/// Si el digito de control no es correcto te avisa
                    If sDigCntrlCta <> clCab.drCabeceraActual("DigitoControlCuenta") Then
                        ' A wrong control digit can still be stored if the user answers Yes; the
                        ' IBAN check in the Else branch then does not run.
                        If MsgBox("Los datos bancarios son erróneos ¿Desea continuar almacenando?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Atención") = MsgBoxResult.No Then
                            Cancelar = True : Exit Sub
                        End If
                    Else
                        '/// Si el código de IBAN no es el que le corresponde te avisa
                        Dim sIBAN As String = tsl5.Bancos.Genericas.CalcularIBAN(clCab.drCabeceraActual("PrefijoIBAN").ToString.Substring(0, 2), clCab.drCabeceraActual("CodigoBanco").ToString, clCab.drCabeceraActual("CodigoOficinaBanco").ToString, clCab.drCabeceraActual("DigitoControlCuenta").ToString, clCab.drCabeceraActual("CuentaBancaria").ToString).Substring(0, 4)
                        ' The IBAN is rebuilt from the first two characters of PrefijoIBAN plus
                        ' the account parts, and its first four characters are compared with the
                        ' stored prefix. A PrefijoIBAN shorter than two characters makes Substring
                        ' throw, which cancels the save through the Catch.
                        If sIBAN <> clCab.drCabeceraActual("PrefijoIBAN").ToString Then
                            If MsgBox("El Código IBAN es erróneo ¿Desea continuar almacenando?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Atención") = MsgBoxResult.No Then
                                Cancelar = True : Exit Sub
                            End If
                        End If
                    End If
                End If

            End If

            ' Non-members never keep a member number, whatever the form showed.
            If drTipo("Codigo") = "TIPSOC.NOSOCIO" Then
                clCab.AsignaValorAFila(clCab.drCabeceraActual, "NumeroSocio", DBNull.Value)
            End If


#Region " Código que gestiona los históricos "
            ' Si la entidad ya existe, coteja los cambios realizados en determinados campos.

            Select Case clCab.Estado
                ' For an entity already in the database, the stored row is the "before" side of
                ' every comparison below.
                Case "EXISTE"

                    ' The entity code is escaped before it goes into the filter text, so a quote
                    ' in the code cannot break the condition.
                    Dim drEntidad As DataRow = Lee_Registro(bdTaltatecSocios, "entidades", "CodigoEntidad='" & MySqlHelper.EscapeString(clCab.drCabeceraActual("CodigoEntidad").ToString) & "'")

                    '/// Si es SOCIO se comprueba que el número de socio no ha sido asignado a otra
                    If drTipo("Codigo") <> "TIPSOC.NOSOCIO" Then
                        Dim sEntidad As String = clCab.drCabeceraActual("NumeroSocio").ToString
                        ' Uniqueness is checked only when the number differs from the stored one.
                        ' The exception goes to the Catch, which shows "Número de socio ya
                        ' utilizado." and cancels.
                        If drEntidad("NumeroSocio").ToString <> sEntidad Then
                            Dim drNumeroSocio As DataRow = Lee_Registro(bdTaltatecSocios, "entidades", "NumeroSocio='" & MySqlHelper.EscapeString(sEntidad) & "'")
                            If drNumeroSocio IsNot Nothing Then Throw New Exception("Número de socio ya utilizado.")
                        End If
                    End If

                    ' The leave date decides the history type: setting it where it was empty logs
                    ' BAJA, changing an existing date logs CAMBIODATOS, and clearing it logs ALTA.
                    Dim sMsgVacioH As String
                    '' ----------------- Alta/Baja de la entidad -----------------
                    If clCab.drCabeceraActual("FechaBaja") IsNot DBNull.Value Then
                        If drEntidad("FechaBaja") Is DBNull.Value Then
                            ' The cause text comes from the form control rather than from the
                            ' idCausaBaja column.
                            sMsgVacioH = "Causa: " & clCab.colControles("N-E:CausaBaja").value
                            If clCab.drCabeceraActual("ObservacionesBaja").ToString <> "" Then sMsgVacioH = sMsgVacioH & " Observaciones: " & clCab.drCabeceraActual("ObservacionesBaja")
                            InsertaHistoricoEntidades(bdTaltatecSocios, clCab.drCabeceraActual("CodigoEntidad"), "TIPHIS.BAJA", sMsgVacioH, dsc.idUsuario)
                        Else
                            If drEntidad("FechaBaja") <> clCab.drCabeceraActual("FechaBaja") Then
                                sMsgVacioH = "Fecha Baja. Anterior: " & FechaEnCastellano(drEntidad("FechaBaja")) & " Nueva: " & FechaEnCastellano(clCab.drCabeceraActual("FechaBaja"))
                                InsertaHistoricoEntidades(bdTaltatecSocios, clCab.drCabeceraActual("CodigoEntidad"), "TIPHIS.CAMBIODATOS", sMsgVacioH, dsc.idUsuario)
                            End If
                        End If
                    Else
                        If drEntidad("FechaBaja") IsNot DBNull.Value Then
                            ' Clearing a previous leave date counts as rejoining, logged with the
                            ' type currently shown on the form.
                            InsertaHistoricoEntidades(bdTaltatecSocios, clCab.drCabeceraActual("CodigoEntidad"), "TIPHIS.ALTA", "Tipo: " & clCab.colControles("N-E:TipoSocio").value, dsc.idUsuario)
                        End If
                    End If

                    ' A changed join date is also logged under TIPHIS.ALTA, not
                    ' TIPHIS.CAMBIODATOS.
                    If drEntidad("FechaAlta") <> clCab.drCabeceraActual("FechaAlta") Then
                        InsertaHistoricoEntidades(bdTaltatecSocios, clCab.drCabeceraActual("CodigoEntidad"), "TIPHIS.ALTA", "Fecha Alta. Anterior: " & FechaEnCastellano(drEntidad("FechaAlta")) & " Nueva: " & FechaEnCastellano(clCab.drCabeceraActual("FechaAlta")), dsc.idUsuario)
                    End If

                    ' The tracked column list is lowercased and wrapped in commas, so Contains
                    ' matches whole names only. For example, "nombre,email" becomes
                    ' ",nombre,email,"; column "Email" is tested as ",email," and matches, while a
                    ' column "mail" would not.
                    Dim lstPropsH As String = "," & Lee_Registro(bdTaltatecSocios, "enumeraciones", "codigo='CD.ENTIDADES'")("ValorAlfabeticoLargo").ToString.ToLower & ","
                    For Each dc As DataColumn In drEntidad.Table.Columns
                        If lstPropsH.Contains("," & dc.ColumnName.ToLower & ",") Then
                            ' The three branches cover null to value, value to null and value to
                            ' different value. When both sides are null, no entry is written.
                            ' Comparing only when both sides have values avoids comparing DBNull
                            ' with a value.
                            If drEntidad(dc.ColumnName) Is DBNull.Value Then
                                If clCab.drCabeceraActual(dc.ColumnName) IsNot DBNull.Value Then
                                    Dim sMsg = dc.ColumnName & ". Anterior: " & drEntidad(dc.ColumnName).ToString & " Nuevo: " & clCab.drCabeceraActual(dc.ColumnName).ToString
                                    InsertaHistoricoEntidades(bdTaltatecSocios, clCab.drCabeceraActual("CodigoEntidad"), "TIPHIS.CAMBIODATOS", sMsg, dsc.idUsuario)
                                End If
                            ElseIf clCab.drCabeceraActual(dc.ColumnName) Is DBNull.Value Then
                                If drEntidad(dc.ColumnName) IsNot DBNull.Value Then
                                    Dim sMsg = dc.ColumnName & ". Anterior: " & drEntidad(dc.ColumnName).ToString & " Nuevo: " & clCab.drCabeceraActual(dc.ColumnName).ToString
                                    InsertaHistoricoEntidades(bdTaltatecSocios, clCab.drCabeceraActual("CodigoEntidad"), "TIPHIS.CAMBIODATOS", sMsg, dsc.idUsuario)
                                End If
                            Else
                                If drEntidad(dc.ColumnName) <> clCab.drCabeceraActual(dc.ColumnName) Then
                                    Dim sMsg = dc.ColumnName & ". Anterior: " & drEntidad(dc.ColumnName).ToString & " Nuevo: " & clCab.drCabeceraActual(dc.ColumnName).ToString
                                    InsertaHistoricoEntidades(bdTaltatecSocios, clCab.drCabeceraActual("CodigoEntidad"), "TIPHIS.CAMBIODATOS", sMsg, dsc.idUsuario)
                                End If
                            End If
                        End If
                    Next

                    ' A type change is logged with the enumeration descriptions rather than the
                    ' raw ids, so the history text stays readable.
                    If drEntidad("idTipoSocio") <> clCab.drCabeceraActual("idTipoSocio") Then
                        Dim sTipoSocioAntiguo As String = Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & drEntidad("idTipoSocio"))("Descripcion")
                        Dim sTipoSocioNuevo As String = Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCabecera.drCabeceraActual("idTipoSocio"))("Descripcion")
                        Dim sMsg As String = "Tipo Socio. Anterior: " & sTipoSocioAntiguo & " Nuevo: " & sTipoSocioNuevo
                        InsertaHistoricoEntidades(bdTaltatecSocios, clCab.drCabeceraActual("CodigoEntidad"), "TIPHIS.CAMBIODATOS", sMsg, dsc.idUsuario)
                    End If


                ' Only new members get a number; new non-members keep the null set above.
                Case "NUEVO"
                    If drTipo("Codigo") <> "TIPSOC.NOSOCIO" Then
                        sNumeroSocioAntesAlmacenar = clCab.drCabeceraActual("NumeroSocio")
                        '/// Se recalcula el NumeroSocio, ya que ha podido cambiar entre que se creó la pantalla y se almacena
                        Dim sel As Object
                        Dim dr As DataRow
                        Do
                            ' The counter VAN from constantesl row K.SOC is padded to six digits,
                            ' so 42 becomes "000042". The loop keeps reading while the padded
                            ' value already belongs to an entity.
                            sel = Lee_Registro(bdTaltatecSocios, "constantesl", "COD='K.SOC'", "VAN", 1, True)("VAN").ToString.PadLeft(6, "0"c)
                            dr = Lee_Registro(bdTaltatecSocios, "entidades", "NumeroSocio='" & sel & "'")
                        Loop Until dr Is Nothing
                        ' The free number found here overwrites whatever the form held when it was
                        ' opened.
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "NumeroSocio", sel)
                    End If

            End Select

#End Region

        Catch ex As Exception
            ' Any failure in the checks, lookups or history writes ends here and cancels the save.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
            Cancelar = True
        End Try
    End Sub

    ''' <summary>
    ''' The table name is uppercased before matching, so the Case labels are insensitive to case.
    ''' Tables not listed below pass through unchanged.
    ''' </summary>
    Private Sub clCab_AntesDeAlmacenarLineas(ByRef Tabla As DataTable, ByVal Simulacion As Boolean) Handles clCab.AntesDeAlmacenarLineas

        ' ********************************************************************************************* 
        ' *** Cuando se tengan que tratar datos de las líneas, antes de almacenar, 
        ' *** hacerlo en este evento
        ' *********************************************************************************************

        Dim nom = Tabla.TableName.ToUpper
        Select Case nom

            ' Filtering on CurrentRows leaves out deleted rows, whose fields cannot be read or
            ' written.
            Case "MIEMBROSORGANOS"
                '/// Se hace esto porque si no el control tsNumero devuelve un '0' en lugar de null
                For Each drLinea As DataRow In Tabla.Select("", "", DataViewRowState.CurrentRows)
                    If drLinea("CodigoMunicipio").ToString.Trim = "" Then drLinea("CodigoMunicipio") = DBNull.Value
                Next

            ' Same clean-up as for MIEMBROSORGANOS: a blank municipality code is stored as null.
            Case "FINCAS"
                '/// Se hace esto porque si no el control tsNumero devuelve un '0' en lugar de null
                For Each drLinea As DataRow In Tabla.Select("", "", DataViewRowState.CurrentRows)
                    If drLinea("CodigoMunicipio").ToString.Trim = "" Then drLinea("CodigoMunicipio") = DBNull.Value
                Next

            Case "HISTORICOENTIDADES"
                '/// Se hace esto porque si no el control tsNumero devuelve un '0' en lugar de null
                For Each drLinea As DataRow In Tabla.Select("", "", DataViewRowState.CurrentRows)
                    ' DBNull is tested first because comparing DBNull with 0 would throw. Only a
                    ' real 0 is turned into null.
                    If drLinea("idFicheroAsociado") IsNot DBNull.Value Then
                        If drLinea("idFicheroAsociado") = 0 Then drLinea("idFicheroAsociado") = DBNull.Value
                    End If
                Next

        End Select

    End Sub

#End Region


End Class
