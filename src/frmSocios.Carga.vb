' Sets up the member maintenance form and its grids. Schema hooks on several grids drop some
' unique constraints and add text-only columns, and add-new hooks fill in default values for new
' rows. Load creates the grid editors, opens the MySQL connection `bdTaltatecSocios`, and builds
' `clCab` over the "entidades" table. The toolbar and grid-button handlers then depend on both,
' and FormClosed disposes the connection. Several handlers open other forms for the current
' record: they pass configuration first, show the form, and only then load it by code.
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1Input
Imports MySql.Data.MySqlClient
Imports cablin

Partial Public Class frmSocios
    Inherits cablin.tsFormulario


    ''' <summary>
    ''' Removes every unique constraint whose first column is RazonSocial from the "miembrode"
    ''' table, so that rows with the same RazonSocial don't fail the DataTable's own constraint
    ''' check.
    ''' </summary>
    Private Sub TsRejMiembroDe_DespuesFillSchema(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Datos As System.Data.DataSet) Handles TsRejMiembroDe.DespuesFillSchema
        Dim Constraint As Constraint
        Dim UNI As UniqueConstraint
        ' The loop runs backwards because removing a constraint shifts the index of every
        ' constraint after it.
        For i = Datos.Tables("miembrode").Constraints.Count - 1 To 0 Step -1
            Constraint = Datos.Tables("miembrode").Constraints(i)
            If Constraint.GetType = GetType(UniqueConstraint) Then
                UNI = Constraint
                If UNI.Columns(0).ColumnName.ToUpper = "RAZONSOCIAL" Then
                    Datos.Tables("miembrode").Constraints.Remove(Datos.Tables("miembrode").Constraints(i).ConstraintName)
                End If
            End If
        Next i

    End Sub

    Private Sub tsrejOrganosDirectivos_DespuesFillSchema(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Datos As System.Data.DataSet) Handles tsrejOrganosDirectivos.DespuesFillSchema
        ' "Detalles" has no source column in the query, so the grid only gets text in it when code
        ' sets it, as OnAddNew does below.
        Datos.Tables("miembrosorganos").Columns.Add("Detalles", GetType(String))
    End Sub

    Private Sub tsrejOrganosDirectivos_OnAddNew(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsrejOrganosDirectivos.OnAddNew
        Try
            tsrejOrganosDirectivos.Columns("Detalles").Value = "Más Detalles"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The order of steps matters: `clCab` needs the open connection, and the toolbar permission
    ''' check needs `clCab`. Any exception stops the remaining steps and is shown in a message box,
    ''' which can leave `clCab` as Nothing.
    ''' </summary>
    Private Sub frmSocios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim fechac As C1DateEdit
            fechac = New C1DateEdit


            fechac.FormatType = FormatTypeEnum.LongTime
            fechac.EmptyAsNull = True
            fechac.Calendar.UIStrings.SetValueAt(0, "&Hoy")
            fechac.Calendar.UIStrings.SetValueAt(1, "&Limpiar")

            ' One editor instance is shared by the seven farm-area columns and by "Importe". With
            ' format "#,###,###.00", 1234.5 is shown as 1,234.50.
            Dim NumeroEdit As New C1NumericEdit
            NumeroEdit.FormatType = FormatTypeEnum.CustomFormat
            NumeroEdit.VisibleButtons = DropDownControlButtonFlags.None
            NumeroEdit.CustomFormat = "#,###,###.00"
            NumeroEdit.Value = 0
            TsRejFincas.Columns("HasExtensivoSecano").Editor = NumeroEdit
            TsRejFincas.Columns("HasExtensivoRegadio").Editor = NumeroEdit
            TsRejFincas.Columns("HasOlivarSecano").Editor = NumeroEdit
            TsRejFincas.Columns("HasOlivarRegadio").Editor = NumeroEdit
            TsRejFincas.Columns("HasDehesa").Editor = NumeroEdit
            TsRejFincas.Columns("HasFrutal").Editor = NumeroEdit
            TsRejFincas.Columns("Total").Editor = NumeroEdit

            tsrejRecibosPendientes.Columns("Importe").Editor = NumeroEdit


            tbMiembroDe.ForeColor = Color.Red

            clFuncionesGenericas.AgregaBarraGenerica(Me, tlbBarraGenerica)

            ' The connection is built from the first entry of `dcn.BasesDatos` only.
            bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor,
                                                                                      dcn.BasesDatos(0).DataBase,
                                                                                      dcn.BasesDatos(0).Usuario,
                                                                                      dcn.BasesDatos(0).Password,
                                                                                      dcn.BasesDatos(0).Puerto,
                                                                                      60))
            bdTaltatecSocios.Open()

            ' The pipe-separated argument lists six fields of "entidades" by name, and the user id
            ' is passed through from `dsc`.
            clCab = New clCabLin(Me, "entidades", bdTaltatecSocios, False, "", "", "idTipoSocio|idTipoDocumentoIdentidad|DocumentoIdentidad|idUsuarioCreador|idUsuarioModificador|CodigoEntidadRepresentante", "AP.SOCIOS", dsc.idUsuario)

            tlbBarraGenerica.tlbGeneraRecibo.Visible = True
            tlbBarraGenerica.tlbBuscar.Visible = True
            tlbBarraGenerica.tlbODT.Visible = True
            ' The button that changes the member number is shown only when the user has
            ' modification permission "VAR.CAMBIONUMSOC".
            tlbBarraGenerica.tlbCambiarSocio.Visible = clCab.CompruebaPermisos("VAR.CAMBIONUMSOC", dsc.idUsuario, clCabLin.TiposPermisosEnum.Permiso_Modificacion)

            RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)

            ' The state is set last, after the toolbar has been redrawn.
            clCab.Estado = "S/I"

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmSocios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    ''' <summary>
    ''' Opens another frmSocios for the representative entity of the current record. When the
    ''' representative code is empty, nothing happens.
    ''' </summary>
    Private Sub btVerDetalleRep_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If clCab.drCabeceraActual("CodigoEntidadRepresentante").ToString <> "" Then
            Dim fCabeceraLineas As frmSocios

            fCabeceraLineas = New frmSocios
            Dim Padre As Object

            Padre = Me.ParentForm

            fCabeceraLineas.dcfg = dcfg
            fCabeceraLineas.dcn = dcn
            fCabeceraLineas.dsc = dsc
            fCabeceraLineas.OtrosParametros = OtrosParametros
            AddTabPage(fCabeceraLineas.tp, Padre)
            fCabeceraLineas.MdiParent = Padre
            fCabeceraLineas.Show()
            ' The new form's `clCab` is created in that form's Load, which runs during Show. That
            ' is why the code is set and the cursor moved only after Show.
            fCabeceraLineas.clCab.colControles("CodigoEntidad").text = clCab.drCabeceraActual("CodigoEntidadRepresentante")
            fCabeceraLineas.clCab.MueveCursor()
        End If
    End Sub


#Region "Barras Generica"

    ''' <summary>
    ''' Dispatches on the upper-cased button name. The Finally block resets `bNomostrarAlerta` after
    ''' every branch, including ones that throw, so the flag stays True only during this click.
    ''' </summary>
    Private Sub tlbBarraGenerica_ButtonClick(sender As Object, e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbBarraGenerica.ButtonClick
        Try
            Select Case e.Button.Name.ToUpper
                Case "TLBODT"
                    bNomostrarAlerta = True
                    ' The print window opens only if `Almacena` returns True. When it returns
                    ' False, the click does nothing more.
                    If clCab.Almacena(False, False) Then
                        Dim fVentana As New frmVenImpresosEntidades
                        fVentana.bd = clCab.bdConexion
                        fVentana.idUsuario = dsc.idUsuario
                        fVentana.dcn = dcn
                        fVentana.sCodigoEntidad = clCab.drCabeceraActual("CodigoEntidad")
                        fVentana.ShowDialog()
                    End If
                Case "TLBGENERARECIBO"
                    If clCab.Almacena(False, False) Then
                        Dim fGeneraRecibos As frmGeneracionRecibosOrdinarios

                        fGeneraRecibos = New frmGeneracionRecibosOrdinarios
                        Dim Padre As Object

                        Padre = Me.ParentForm

                        fGeneraRecibos.dcfg = dcfg
                        fGeneraRecibos.dcn = dcn
                        fGeneraRecibos.dsc = dsc
                        fGeneraRecibos.OtrosParametros = OtrosParametros
                        AddTabPage(fGeneraRecibos.tp, Padre)
                        fGeneraRecibos.MdiParent = Padre
                        fGeneraRecibos.CodigoEntidad = clCab.drCabeceraActual("CodigoEntidad")
                        ' Gives the receipt-generation form a reference back to this form.
                        fGeneraRecibos.fSocios = Me
                        fGeneraRecibos.Show()
                    End If
                Case "TLBCAMBIARSOCIO"


                    ' A cancelled InputBox returns an empty string, so the check below makes
                    ' cancel do nothing.
                    Dim Socio = InputBox("Introduzca el nuevo nº de socio", "Cambio de nº de socio")


                    If Socio <> Nothing AndAlso Socio <> "" Then

                        ' Validation errors are thrown and caught below, where they appear as an
                        ' exclamation message box. For example, "1234567" is rejected for length,
                        ' and "12a" because of the letter.
                        If Socio.Length > 6 Then Throw New Exception("El nº debe ser menor de 7 cifras")
                        For i = 0 To Socio.Length - 1
                            If Char.IsNumber(Socio(i)) = False Then
                                Throw New Exception("El nuevo valor solo debe contener números")
                            End If
                        Next

                        ' Example: "123" is padded to "000123", which gives the entity code
                        ' "E-000123".
                        Dim CodigoEntidad = "E-" & Socio.PadLeft(6, "0")
                        Dim Numero = Socio.PadLeft(6, "0")

                        ' The new code is looked up before the update, so the update never gives
                        ' the entity a code that another entity already has.
                        Dim drExiste = clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "entidades", "CodigoEntidad='" & CodigoEntidad & "'", "", 0, False, True, Nothing)
                        If drExiste IsNot Nothing Then
                            Throw New Exception("El Nuevo número ya existe como entidad")
                        End If
                        ' Only the current code taken from the record is escaped. The new values
                        ' have already passed the digit-only check, so they can contain only "E-"
                        ' and digits.
                        clFuncionesGenericas.EjecutaSqlMySQL(bdTaltatecSocios, "UPDATE entidades SET CodigoEntidad='" & CodigoEntidad & "', NumeroSocio='" & Numero & "' WHERE CodigoEntidad='" & MySqlHelper.EscapeString(clCab.drCabeceraActual("CodigoEntidad").ToString) & "'")
                        ' Writes the new values into the form controls, then re-sets the code and
                        ' moves the cursor, so the record is shown again under its new code.
                        clCab.colControles("CodigoEntidad").text = CodigoEntidad
                        clCab.colControles("NumeroSocio").text = Numero
                        clCab.Formulario_FPulsado("6", Me, True)
                        clCab.colControles("CodigoEntidad").focus()
                        clCab.colControles("CodigoEntidad").text = CodigoEntidad
                        clCab.MueveCursor()

                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        Finally
            bNomostrarAlerta = False
        End Try
    End Sub
#End Region

    Private Sub TsRejHistorico_DespuesFill(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Datos As System.Data.DataSet) Handles TsRejHistorico.DespuesFill
    End Sub


    ''' <summary>
    ''' Adds three text columns for the file-attachment buttons. It also drops the unique
    ''' constraints starting on Usuario or Nombre, so several history rows can name the same user.
    ''' </summary>
    Private Sub TsRejHistorico_DespuesFillSchema(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Datos As System.Data.DataSet) Handles TsRejHistorico.DespuesFillSchema
        Datos.Tables("historicoentidades").Columns.Add("VerFicheroAdjunto", GetType(String))
        Datos.Tables("historicoentidades").Columns.Add("AdjuntarFichero", GetType(String))
        Datos.Tables("historicoentidades").Columns.Add("NumeroFichero", GetType(String))
        Dim Constraint As Constraint
        Dim UNI As UniqueConstraint
        For i = Datos.Tables("historicoentidades").Constraints.Count - 1 To 0 Step -1
            Constraint = Datos.Tables("historicoentidades").Constraints(i)
            If Constraint.GetType = GetType(UniqueConstraint) Then
                UNI = Constraint
                If UNI.Columns(0).ColumnName.ToUpper = "USUARIO" Or UNI.Columns(0).ColumnName.ToUpper = "NOMBRE" Then
                    Datos.Tables("historicoentidades").Constraints.Remove(Datos.Tables("historicoentidades").Constraints(i).ConstraintName)
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Fills a new history row with the current time, placeholder text for the attachment columns,
    ''' and the current user's id and name.
    ''' </summary>
    Private Sub TsRejHistorico_OnAddNew(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsRejHistorico.OnAddNew
        TsRejHistorico.Columns("Fecha").Value = Now
        ' The hour, minute and second are joined without padding: at 9:05:03 the result is "953".
        TsRejHistorico.Columns("NumeroFichero").Value = Now.Hour.ToString & Now.Minute.ToString & Now.Second.ToString
        TsRejHistorico.Columns("VerFicheroAdjunto").Value = "Aún no asignado"
        TsRejHistorico.Columns("AdjuntarFichero").Value = "Adjuntar"
        ' Reads the user's row by `dsc.idUsuario` so that the "Usuario" column can show that
        ' user's Nombre.
        Dim drUsuario As DataRow = clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "usuarios", "idusuarios=" & dsc.idUsuario, "", 0, False, True, Nothing)
        TsRejHistorico.Columns("idUsuario").Value = dsc.idUsuario
        TsRejHistorico.Columns("Usuario").Value = drUsuario("Nombre")

    End Sub


    Private Sub frmSocios_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' `clCab` is Nothing when Load failed before creating it, hence the check.
        If clCab IsNot Nothing Then clCab.colControles("NumeroSocio").focus()
    End Sub


    ''' <summary>
    ''' The "Mas Detalles" button opens the receipt form for the clicked row's CodigoRecibo. It uses
    ''' the same order as above: show first, then set the code and move the cursor.
    ''' </summary>
    Private Sub tsrejHistorialRecibos_ButtonClick(sender As Object, e As ColEventArgs) Handles tsrejHistorialRecibos.ButtonClick
        Select Case e.Column.Name.ToUpper
            Case "MAS DETALLES"
                Dim fDetalles As frmRecibos
                fDetalles = New frmRecibos
                Dim Padre As Object

                Padre = Me.ParentForm

                fDetalles.dsc = dsc

                fDetalles.dcfg = dcfg
                fDetalles.dcn = dcn
                fDetalles.OtrosParametros = OtrosParametros
                AddTabPage(fDetalles.tp, Padre)
                fDetalles.MdiParent = Padre
                fDetalles.Show()
                fDetalles.clCab.colControles("CodigoRecibo").text = tsrejHistorialRecibos.Columns("CodigoRecibo").Value
                fDetalles.clCab.MueveCursor()

        End Select
    End Sub

    ''' <summary>
    ''' Adds two text columns to "recibos" after the schema is read, so the grid has columns for
    ''' details and the last movement without a source column in the query.
    ''' </summary>
    Private Sub tsrejHistorialRecibos_DespuesFillSchema(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Datos As System.Data.DataSet) Handles tsrejHistorialRecibos.DespuesFillSchema
        Datos.Tables("recibos").Columns.Add("Detalles", GetType(String))
        Datos.Tables("recibos").Columns.Add("UltimoMovimiento", GetType(String))
    End Sub
End Class
