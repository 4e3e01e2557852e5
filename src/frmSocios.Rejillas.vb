' Handles the grids and lookup windows of the partner form. Lookup windows are registered per
' field or grid when clCab asks for them. After a cell is edited, the matching record is read with
' Lee_Registro and an id or name is copied into a sibling column. The history grid guards, stores
' and opens attached files. Detail forms open as tabs of the parent window: each gets the same
' dsc, dcfg, dcn and OtrosParametros, is added through AddTabPage, shown, and then positioned by
' writing a key into one of its controls and calling MueveCursor.
Partial Public Class frmSocios
    Inherits cablin.tsFormulario



    ''' <summary>
    ''' clCab raises this with a field name. The name is uppercased for matching, so the case of
    ''' Campo does not matter, while AnadeVentanas receives its own spelling. Single-field entries
    ''' pass Nothing as the last argument; the "LIN:" entries pass the grid the window belongs to.
    ''' An unknown name matches no case and registers nothing.
    ''' </summary>
    Private Sub clCab_InicializaVentanas(ByVal Campo As String) Handles clCab.InicializaVentanas
        Select Case Campo.ToUpper
            Case "CODIGOENTIDAD"
                clCab.AnadeVentanas("CodigoEntidad", New frmVenEntidades, bdTaltatecSocios, "*", "Entidades", "RazonSocial", "", "CodigoEntidad", False, Nothing)
            Case "POBLACION"
                ' Municipalities are inner-joined to provinces, so a municipality without a
                ' province is not listed. They are left-joined to comarcas, so one without a
                ' comarca still appears, with a null Comarca.
                clCab.AnadeVentanas("Poblacion", New frmVDDPoblaciones, bdTaltatecSocios, "municipios.*, provincias.Nombre as Provincia, comarcas.Nombre as Comarca", "municipios inner join provincias on provincias.CodigoProvincia=municipios.CodigoProvincia left join comarcas on comarcas.CodigoComarca=municipios.CodigoComarca", "municipios.Nombre, Provincia", "", "", False, Nothing)
            Case "N-E:TIPOSOCIO"
                ' Tipo socio lists only entries of its group that are not hidden (oculto=false).
                ' The CausaBaja, FormaPago, FraccionamientoPago and TipoDI lookups below filter
                ' only by group.
                clCab.AnadeVentanas("N-E:TipoSocio", New frmVDDTipoSocio, bdTaltatecSocios, "*", "enumeraciones", "Descripcion", "Grupo='TIPSOC' and oculto=false", "Descripcion", False, Nothing)
            Case "N-E:CAUSABAJA"
                clCab.AnadeVentanas("N-E:CausaBaja", New frmVDDTipoSocio, bdTaltatecSocios, "*", "enumeraciones", "Descripcion", "Grupo='CAUBAJ'", "Descripcion", False, Nothing)
            Case "N-E:FORMAPAGO"
                clCab.AnadeVentanas("N-E:FormaPago", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "Grupo='FORPAG'", "descripcion", False, Nothing)
            Case "N-E:FRACCIONAMIENTOPAGO"
                clCab.AnadeVentanas("N-E:FraccionamientoPago", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "Grupo='TIPFRA'", "descripcion", False, Nothing)
            Case "N-E:TIPODI"
                clCab.AnadeVentanas("N-E:TipoDI", New frmVDDTipoDI, bdTaltatecSocios, "*", "enumeraciones", "Descripcion", "Grupo='TIPDI'", "Descripcion", False, Nothing)
            Case "LIN:INFORMACIONARECIBIR"
                clCab.AnadeVentanas("descripcion", New frmVDDTiposInformacion, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "Grupo='TIPIAR'", "descripcion", False, tsddTiposInformacion)
            ' The organs grid registers two windows: one for the organ description and one for the
            ' town of the organ.
            Case "LIN:MIEMBROSORGANOS"
                clCab.AnadeVentanas("DescripcionOrganos", New frmVDDOrganosDirectivos, bdTaltatecSocios, "*", "OrganosDirectivos", "Descripcion", "", "Descripcion", False, TsDDOrganosDirectivos)
                clCab.AnadeVentanas("PoblacionOrgano", New frmVDDPoblaciones2, bdTaltatecSocios, "municipios.*, provincias.*, comarcas.*", "municipios inner join provincias on provincias.CodigoProvincia=municipios.CodigoProvincia left join comarcas on comarcas.CodigoComarca=municipios.CodigoComarca", "Municipios.Nombre,Provincias.Nombre", "", "", False, tsddPoblacionOrgano)
            Case "LIN:HISTORICOENTIDADES"
                clCab.AnadeVentanas("TipoHistorico", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "Descripcion", "Grupo='TIPHIS' and oculto=false", "Descripcion", False, TsDDHistorial)
            Case "LIN:ENTIDADESRELACIONADAS"
                clCab.AnadeVentanas("CodigoEntidadHija", New frmVDDSocios, bdTaltatecSocios, "*", "Entidades", "RazonSocial", "", "CodigoEntidad", False, tsddCompuestopor)
            Case "LIN:MIEMBRODE"
                clCab.AnadeVentanas("CodigoEntidadPadre", New frmVDDSocios, bdTaltatecSocios, "*", "Entidades", "RazonSocial", "", "CodigoEntidad", False, tsddMiembrode)
            Case "LIN:FINCAS"
                clCab.AnadeVentanas("PoblacionFinca", New frmVDDPoblaciones2, bdTaltatecSocios, "municipios.*, provincias.*, comarcas.*", "municipios inner join provincias on provincias.CodigoProvincia=municipios.CodigoProvincia left join comarcas on comarcas.CodigoComarca=municipios.CodigoComarca", "Municipios.Nombre,Provincias.Nombre", "", "", False, tsddPoblacionFinca)
        End Select
    End Sub


    ''' <summary>
    ''' Does nothing on a row without a Descripcion. ToString on a DBNull value gives an empty
    ''' string, so a new blank row is also skipped.
    ''' </summary>
    Private Sub tsrejOrganosDirectivos_ButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles tsrejOrganosDirectivos.ButtonClick

        If tsrejOrganosDirectivos.Columns("Descripcion").Value.ToString <> "" Then
            Select Case e.Column.Name.ToUpper
                Case "VER DETALLES"
                    Dim frm As frmOrganosDirectivos
                    Dim objpp As Object

                    frm = New frmOrganosDirectivos
                    objpp = ParentForm

                    frm.dsc = dsc
                    frm.dcfg = dcfg
                    frm.dcn = dcn
                    frm.OtrosParametros = OtrosParametros

                    ' The tab is added before Show, with the parent form as MDI parent; AddTabPage
                    ' requires that parent to expose tcFormularios.
                    AddTabPage(frm.tp, objpp)
                    frm.MdiParent = objpp
                    frm.Show()

                    ' The description is written only after Show, so the detail form is already
                    ' loaded when MueveCursor runs with that value.
                    frm.clCab.colControles("Descripcion").text = tsrejOrganosDirectivos.Columns("Descripcion").Value
                    frm.clCab.MueveCursor()
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Fills the hidden idorgano from the organ whose Descripcion was chosen. A blank description
    ''' leaves idorgano unchanged.
    ''' </summary>
    Private Sub tsrejOrganosDirectivos_DespuesActualizarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn) Handles tsrejOrganosDirectivos.DespuesActualizarColumna
        Dim dr As DataRow

        Select Case e.DataField.ToUpper
            Case "DESCRIPCION"
                If tsrejOrganosDirectivos.Columns("DESCRIPCION").Text <> "" Then
                    ' The value is wrapped in double quotes, so embedded double quotes are
                    ' doubled; for example Junta "A" becomes Descripcion="Junta ""A""".
                    dr = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "organosdirectivos", "Descripcion=""" & tsrejOrganosDirectivos.Columns("DESCRIPCION").Text.Replace("""", """""") & """", "", 0, False, True, Nothing)
                    tsrejOrganosDirectivos.Columns("idorgano").Text = dr("idorgano")
                End If
        End Select

    End Sub

    Private Sub TsRejHistorico_AntesActualizarFila(ByVal sender As Object, ByRef Cancelar As Boolean) Handles TsRejHistorico.AntesActualizarFila
        ' Before a history row is saved, a user id of 0 is replaced with the current user's id; a
        ' nonzero id is kept.
        If TsRejHistorico.Columns("idUsuario").Value = 0 Then TsRejHistorico.Columns("idUsuario").Value = dsc.idUsuario
    End Sub

    Private Sub TsRejHistorico_AntesEditarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn, ByRef Cancelar As Boolean) Handles TsRejHistorico.AntesEditarColumna
        ' Editing is allowed only when the row has no associated file id (null or 0). OrElse is
        ' needed: comparing DBNull with 0 would throw, and the short-circuit avoids that
        ' comparison.
        Cancelar = Not (TsRejHistorico.Columns("idFicheroAsociado").Value Is DBNull.Value OrElse TsRejHistorico.Columns("idFicheroAsociado").Value = 0)
    End Sub

    Private Sub TsRejHistorico_AntesEliminar(ByVal sender As Object, ByRef Cancelar As Boolean) Handles TsRejHistorico.AntesEliminar
        ' Same test as for editing, inverted: rows linked to an associated file cannot be deleted,
        ' and the user is told why.
        Cancelar = TsRejHistorico.Columns("idFicheroAsociado").Value IsNot DBNull.Value AndAlso TsRejHistorico.Columns("idFicheroAsociado").Value <> 0
        If Cancelar Then MsgBox("No se puede eliminar este tipo de historial.")
    End Sub
    ''' <summary>
    ''' Every error raised in either button branch ends in the Catch and is shown as an exclamation
    ''' box, so no exception leaves the grid event.
    ''' </summary>
    Private Sub TsRejHistorico_ButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles TsRejHistorico.ButtonClick
        Try
            Select Case e.Column.Name.ToUpper
                Case "ADJUNTAR FICHERO"
                    ' Commits pending edits of the current row to the data source first, so the
                    ' idFicheroAsociado and NumeroFichero read below are current.
                    TsRejHistorico.UpdateData()
                    ' Only rows without an associated file id accept an attachment. Other rows
                    ' throw, and the Catch shows the message.
                    If TsRejHistorico.Columns("idFicheroAsociado").Value Is DBNull.Value OrElse TsRejHistorico.Columns("idFicheroAsociado").Value = 0 Then
                        Dim aBuscar As OpenFileDialog = New OpenFileDialog()

                        aBuscar.Filter = "Todos los archivos|*.*"
                        aBuscar.ShowDialog()     'Se muestra el diálogo
                        ' A cancelled dialog leaves FileName empty, so nothing is stored.
                        ' Otherwise the bytes go into the Fichero column of the historicoentidades
                        ' row whose NumeroFichero matches. Index (0) takes the first match; no
                        ' match throws into the Catch.
                        If aBuscar.FileName <> "" Then
                            'Almacenar el fichero, ya sea en BD o donde se estime oportuno.
                            clCab.dsDatos.Tables("historicoentidades").Select("NumeroFichero='" & TsRejHistorico.Columns("NumeroFichero").Value.ToString & "'")(0).Item("Fichero") = cablin.clFuncionesGenericas.FicheroAArrayBytes(aBuscar.FileName)
                            TsRejHistorico.Columns("Nombrefichero").Value = System.IO.Path.GetFileName(aBuscar.FileName)
                            TsRejHistorico.Columns("VerFicheroAdjunto").Value = "Abrir adjunto"
                        End If
                    Else
                        Throw New Exception("No se puede adjuntar fichero a este tipo de historial.")
                    End If
                Case "VER FICHERO"
                    ' Rows with an associated file id fetch the file from the remote service
                    ' rather than from the local row. They also require the details permission on
                    ' VAR.HISTORICOAUTOMATICOS for the current user.
                    If TsRejHistorico.Columns("idFicheroAsociado").Value IsNot DBNull.Value AndAlso TsRejHistorico.Columns("idFicheroAsociado").Value <> 0 Then
                        If Not clCab.CompruebaPermisos("VAR.HISTORICOAUTOMATICOS", dsc.idUsuario, cablin.clCabLin.TiposPermisosEnum.TipoVerDetalles) Then
                            Throw New Exception("No autorizado a ver este tipo de historico.")
                        End If

                        'Obtener el id del fichero a traer
                        Dim IdFichero As Integer = TsRejHistorico.Columns("idFicheroAsociado").Value
                        Dim ObTaltatecDordavex As ITaltatecSociosNR.ITaltatecSociosNR
                        Dim Fichero() As Byte
                        Dim NombreFichero As String
                        Dim RutaFicheroFisico As String

                        ' The service object is built from the active server's address and port
                        ' and the client service name, then cast to the interface that provides
                        ' ObtieneFichero.
                        ObTaltatecDordavex = DirectCast(tsl5.Rutinas.ObtieneObjetoServicioNR(dcfg.ServidorActivo.Servidor, dcfg.ServidorActivo.Puerto, dcfg.ConstantesCliente.NombreServicio), ITaltatecSociosNR.ITaltatecSociosNR)
                        Fichero = ObTaltatecDordavex.ObtieneFichero(IdFichero, NombreFichero)
                        ' The path is built from NombreFichero after the call, so the file is
                        ' written into RutaTmp under the name the service gives it. Process.Start
                        ' then opens it with the application associated with its extension.
                        RutaFicheroFisico = dcfg.ConstantesCliente.RutaTmp & "\" & NombreFichero
                        tsl5.Ficheros.ByteArrayAFichero(Fichero, RutaFicheroFisico, False)

                        System.Diagnostics.Process.Start(RutaFicheroFisico)


                    Else
                        ' The text "Aún no asignado" in VerFicheroAdjunto marks a row with no
                        ' file, and the user gets an error message.
                        If TsRejHistorico.Columns("VerFicheroAdjunto").Value.ToString = "Aún no asignado" Then
                            Throw New Exception("Fichero aún no asignado")
                        End If
                        ' Rows without an associated id read the attachment from the Fichero
                        ' column of the local DataSet row, matched by NumeroFichero as in the
                        ' attach branch.
                        If clCab.dsDatos.Tables("historicoentidades").Select("NumeroFichero='" & TsRejHistorico.Columns("NumeroFichero").Value & "'")(0).Item("Fichero") Is DBNull.Value Then
                            MsgBox("No hay aún ningún fichero asignado")
                        Else
                            Dim NombreFichero, FicheroFisico As String

                            ' Only the extension is kept, for example ".pdf" from "acta.pdf". The
                            ' random temporary file therefore ends in an extension that
                            ' Process.Start can associate with an application.
                            NombreFichero = System.IO.Path.GetExtension(TsRejHistorico.Columns("NombreFichero").Value.ToString)
                            FicheroFisico = tsl5.Utilidades.ObtieneFicheroAleatorio(NombreFichero)
                            tsl5.Ficheros.ByteArrayAFichero(clCab.dsDatos.Tables("historicoentidades").Select("NumeroFichero='" & TsRejHistorico.Columns("NumeroFichero").Value & "'")(0).Item("Fichero"), FicheroFisico, False)

                            System.Diagnostics.Process.Start(FicheroFisico)
                        End If
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub TsRejHistorico_DespuesActualizarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn) Handles TsRejHistorico.DespuesActualizarColumna
        Dim dr As DataRow
        Select Case e.DataField.ToUpper
            Case "TIPO"
                If TsRejHistorico.Columns("Tipo").Text <> "" Then
                    ' Single quotes are doubled inside the quoted literal. The filter is limited
                    ' to group TIPHIS, so the same description in another enumeration group does
                    ' not match. idTipo then takes that entry's idEnumeracion.
                    dr = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Descripcion='" + TsRejHistorico.Columns("Tipo").Text.Replace("'", "''") + "' and grupo='TIPHIS'", "", 0, False, True, Nothing)
                    TsRejHistorico.Columns("idTipo").Value = dr.Item("idEnumeracion")
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Same opening sequence as the organs details button, but with no blank-row check. It opens
    ''' the receipt detail form positioned on the current row's CodigoRecibo.
    ''' </summary>
    Private Sub tsrejRecibos_ButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles tsrejRecibosPendientes.ButtonClick

        Select Case e.Column.Name.ToUpper
            Case "MAS DETALLES"
                Dim frm As frmRecibos
                Dim objpp As Object

                frm = New frmRecibos
                objpp = ParentForm

                frm.dsc = dsc
                frm.dcfg = dcfg
                frm.dcn = dcn
                frm.OtrosParametros = OtrosParametros

                AddTabPage(frm.tp, objpp)
                frm.MdiParent = objpp
                frm.Show()

                frm.clCab.colControles("CodigoRecibo").text = tsrejRecibosPendientes.Columns("CodigoRecibo").Value
                frm.clCab.MueveCursor()

            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Runs after the adapter has filled the schema. It adds two string columns that the query does
    ''' not return, so the grid has UltimoMovimiento and Detalles cells that exist only in the local
    ''' DataSet.
    ''' </summary>
    Private Sub tsrejRecibosPendientes_DespuesFillSchema(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Datos As System.Data.DataSet) Handles tsrejRecibosPendientes.DespuesFillSchema
        Datos.Tables("recibospendientes").Columns.Add("UltimoMovimiento", GetType(System.String))
        Datos.Tables("recibospendientes").Columns.Add("Detalles", GetType(System.String))
    End Sub

    Private Sub TsRejFincas_DespuesActualizarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn) Handles TsRejFincas.DespuesActualizarColumna
        Select Case e.DataField.ToUpper
            ' Editing any of the six hectare columns recomputes TotalHas as their sum; for example
            ' 2 + 0 + 1.5 + 0 + 3 + 0 gives 6.5. The values are added as Objects through late
            ' binding.
            Case "HASEXTENSIVOREGADIO", "HASEXTENSIVOSECANO", "HASOLIVARREGADIO", "HASOLIVARSECANO", "HASDEHESA", "HASFRUTAL"
                TsRejFincas.Columns("TotalHas").Value = TsRejFincas.Columns("HasExtensivoRegadio").Value + TsRejFincas.Columns("HasExtensivoSecano").Value + TsRejFincas.Columns("HasOlivarRegadio").Value + TsRejFincas.Columns("HasOlivarSecano").Value + TsRejFincas.Columns("HasDehesa").Value + TsRejFincas.Columns("HasFrutal").Value
        End Select

    End Sub

    ''' <summary>
    ''' FormularioPadre is late-bound, so any object with a tcFormularios tab control works. The
    ''' page is added, selected, and the tab control is made visible. Any failure is rethrown with
    ''' the original message, stack trace and method name, and the original exception is kept as the
    ''' inner one.
    ''' </summary>
    Friend Shared Sub AddTabPage(ByVal tp As TabPage, ByVal FormularioPadre As Object)
        Try
            FormularioPadre.tcFormularios.TabPages.Add(tp)
            FormularioPadre.tcFormularios.SelectedTab = tp
            FormularioPadre.tcFormularios.Visible = True

        Catch ex As Exception
            Throw New Exception(ex.Message + vbCrLf + ex.StackTrace + ". En AddTabPage", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same lookup pattern: idtipoinformacion receives the idenumeracion of the TIPIAR entry whose
    ''' description was chosen.
    ''' </summary>
    Private Sub tsrejTiposInformacion_DespuesActualizarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn) Handles tsrejTiposInformacion.DespuesActualizarColumna
        Dim dr As DataRow

        Select Case e.DataField.ToUpper
            Case "DESCRIPCION"
                If tsrejTiposInformacion.Columns("Descripcion").Text <> "" Then
                    dr = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Descripcion='" + tsrejTiposInformacion.Columns("Descripcion").Text.Replace("'", "''") + "' and grupo='TIPIAR'", "", 0, False, True, Nothing)
                    tsrejTiposInformacion.Columns("idtipoinformacion").Text = dr("idenumeracion")
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Shows the company name (RazonSocial) of the child entity whose code was entered. ToString
    ''' turns a null RazonSocial into empty text.
    ''' </summary>
    Private Sub TsrejCompuestoPor_DespuesActualizarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn) Handles TsrejCompuestoPor.DespuesActualizarColumna
        Dim dr As DataRow
        Select Case e.DataField.ToUpper
            Case "CODIGOENTIDADHIJA"
                If TsrejCompuestoPor.Columns("CodigoEntidadHija").Text <> "" Then
                    dr = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "entidades", "CodigoEntidad='" & TsrejCompuestoPor.Columns("CodigoEntidadHija").Text.Replace("'", "''") & "'", "", 0, False, True, Nothing)
                    TsrejCompuestoPor.Columns("RazonSocial").Text = dr("RazonSocial").ToString
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Mirror of the child lookup for the parent entity code.
    ''' </summary>
    Private Sub TsrejMiembrode_DespuesActualizarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn) Handles TsRejMiembroDe.DespuesActualizarColumna
        Dim dr As DataRow
        Select Case e.DataField.ToUpper
            Case "CODIGOENTIDADPADRE"
                If TsRejMiembroDe.Columns("CodigoEntidadPadre").Text <> "" Then
                    dr = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "entidades", "CodigoEntidad='" & TsRejMiembroDe.Columns("CodigoEntidadPadre").Text.Replace("'", "''") & "'", "", 0, False, True, Nothing)
                    TsRejMiembroDe.Columns("RazonSocial").Text = dr("RazonSocial").ToString
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The loop runs from last to first so that a removal does not shift the indexes still to be
    ''' visited. Any unique constraint whose first column is RazonSocial is removed, so the table
    ''' can hold several related rows with the same company name (RazonSocial). Only the first
    ''' column of each constraint is checked.
    ''' </summary>
    Private Sub TsrejCompuestoPor_DespuesFillSchema(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Datos As System.Data.DataSet) Handles TsrejCompuestoPor.DespuesFillSchema
        Dim uc As Data.UniqueConstraint

        For z As Integer = Datos.Tables("entidadesrelacionadas").Constraints.Count - 1 To 0 Step -1
            If Datos.Tables("entidadesrelacionadas").Constraints(z).GetType Is GetType(Data.UniqueConstraint) Then
                uc = CType(Datos.Tables("entidadesrelacionadas").Constraints(z), Data.UniqueConstraint)
                If uc.Columns(0).ColumnName.ToUpper = "RAZONSOCIAL" Then
                    Datos.Tables("entidadesrelacionadas").Constraints.Remove(Datos.Tables("entidadesrelacionadas").Constraints(z).ConstraintName)
                End If
            End If
        Next
    End Sub

End Class
