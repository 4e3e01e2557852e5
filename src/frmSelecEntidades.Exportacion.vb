' Exports the entities ticked in the grid to an Excel workbook, along with whichever related
' tables (informacionarecibir, recibos with their movements, and fincas) the user enabled in the
' field-selection tables of dsArchivos. The click handler works on a copy of ds and strips its
' keys and constraints so rows, columns and tables can be dropped freely. It then removes rows by
' entity selection and columns by their Seleccionar flags. Related tables missing from the copy
' are built from MySQL, one entity or receipt at a time. The resulting DataSet becomes one
' worksheet per table and is handed to ExportarAExcel.
Imports cablin
Imports ProcesosServidorTaltatecSocios.Publico

Partial Public Class frmSelecEntidades
    Inherits tsFormulario

    Private Sub btExportar_Click(sender As System.Object, e As System.EventArgs) Handles btExportar.Click
        Try
            Dim drs As DataRow()
            Dim rw As DataRow
            Dim fExportaRecibos As Boolean


            ' Only current rows are searched, so deleted grid rows never count as selected; an
            ' empty result is thrown and ends in the Catch below as a message.
            drs = ds.Tables("entidades").Select("Seleccionar=True", "", DataViewRowState.CurrentRows)
            If drs.Length = 0 Then
                Throw New Exception("No ha seleccionado ninguna entidad / socio")
            End If

            Dim dsEntidades As DataSet
            ' The pruning below works on this copy, so ds and the grid keep all rows; ds is read
            ' again later to test which entities are ticked.
            dsEntidades = ds.Copy
            Dim x As Integer

            drs = dsArchivos.Tables("CamposEntidades").Select("Seleccionar=False")
            ' Keys and constraints are cleared before any removal, since removing a key column or
            ' a related parent row could otherwise throw.
            dsEntidades.Tables("entidades").PrimaryKey = Nothing
            dsEntidades.Tables("fincas").PrimaryKey = Nothing
            dsEntidades.Tables("recibos").PrimaryKey = Nothing
            dsEntidades.EnforceConstraints = False
            dsEntidades.Tables("fincas").Constraints.Clear()
            dsEntidades.Tables("recibos").Constraints.Clear()
            dsEntidades.Tables("entidades").Constraints.Clear()

            'Eliminar de la exportación las tablas que no haya marcado el usuario
            For x = dsEntidades.Tables.Count - 1 To 0 Step -1
                ' Walks from last to first so removing a table does not shift the index of tables
                ' still to visit; only the five export tables survive, compared in lower case.
                If dsEntidades.Tables(x).TableName.ToLower <> "entidades" And _
                    dsEntidades.Tables(x).TableName.ToLower <> "informacionarecibir" And _
                    Not (dsEntidades.Tables(x).TableName.ToLower = "recibos") And _
                    Not (dsEntidades.Tables(x).TableName.ToLower = "movimientosrecibos") And _
                    Not (dsEntidades.Tables(x).TableName.ToLower = "fincas") Then

                    dsEntidades.Tables.Remove(dsEntidades.Tables(x).TableName)
                End If
            Next

            Dim rws As DataRow()
            ' Unticked entities are dropped from the copy, again from the last row to the first.
            rws = dsEntidades.Tables("entidades").Select("Seleccionar=False")
            For i As Integer = rws.Length - 1 To 0 Step -1
                dsEntidades.Tables("entidades").Rows.Remove(rws(i))
            Next
            Dim fExportaInfoARecibir As Boolean
            ' Taken from dsArchivos, so it does not depend on entidades having a column of that
            ' name.
            fExportaInfoARecibir = dsArchivos.Tables("CamposEntidades").Select("CodigoCampo='InformacionARecibir' and Seleccionar=True").Length > 0
            'Eliminar de la exportación las columnas que no haya marcado el usuario
            For x = dsEntidades.Tables("entidades").Columns.Count - 1 To 0 Step -1
                ' A column survives only if CamposEntidades holds a ticked row whose CodigoCampo
                ' equals its name; a column with no CamposEntidades row at all is dropped just
                ' like an unticked one.
                If dsArchivos.Tables("CamposEntidades").Select("CodigoCampo='" & dsEntidades.Tables("entidades").Columns(x).ColumnName & "' and  Seleccionar=True", "", DataViewRowState.CurrentRows).Length = 0 Then
                    dsEntidades.Tables("Entidades").Columns.Remove(dsEntidades.Tables("Entidades").Columns(x))
                End If
            Next x
            If fExportaInfoARecibir Then
                Dim qs As String
                ' The joins add NumeroSocio, RazonSocial and the enumeration text for the
                ' information type, so the sheet shows descriptions rather than ids.
                qs = "SELECT informacionArecibir.CodigoEntidad, entidades.NumeroSocio, entidades.RazonSocial, enumeraciones.Descripcion FROM informacionarecibir inner join entidades on entidades.CodigoEntidad = informacionarecibir.codigoentidad" & _
                    " inner join enumeraciones on enumeraciones.idenumeracion = informacionarecibir.idTipoInformacion"
                Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(qs, bdTaltatecSocios)
                If Not dsEntidades.Tables.Contains("informacionarecibir") Then
                    ' FillSchema creates the table from the query's columns first, so it exists
                    ' even when no entity has matching rows.
                    da.FillSchema(dsEntidades, SchemaType.Mapped, "InformacionARecibir")
                    For Each fila In dsEntidades.Tables("entidades").Rows
                        ' One parameterised query per remaining entity; it reads CodigoEntidad
                        ' from the pruned entidades table, so that column must have passed the
                        ' filter above.
                        da = New MySql.Data.MySqlClient.MySqlDataAdapter(qs & " where informacionarecibir.CodigoEntidad=@CodigoEntidad", bdTaltatecSocios)
                        da.SelectCommand.Parameters.AddWithValue("@CodigoEntidad", fila("CodigoEntidad"))
                        clFuncionesGenericas.TSFillMySQL(da, dsEntidades, "InformacionARecibir", 2500)
                    Next
                Else
                    ' Renaming frees the InformacionARecibir name so the joined rows fetched below
                    ' land in a new table, while the old rows still supply the ids to look up; the
                    ' old table is removed afterwards.
                    dsEntidades.Tables("informacionarecibir").TableName = "copiainfarec"
                    For Each rw In dsEntidades.Tables("copiainfarec").Rows
                        da = New MySql.Data.MySqlClient.MySqlDataAdapter(qs & " where informacionarecibir.IdInformacion=@IdInformacion", bdTaltatecSocios)
                        da.SelectCommand.Parameters.AddWithValue("@IdInformacion", rw("idInformacion"))
                        clFuncionesGenericas.TSFillMySQL(da, dsEntidades, "InformacionARecibir", 2500)
                    Next
                    dsEntidades.Tables.Remove("copiainfarec")
                End If
            Else
                If dsEntidades.Tables.Contains("informacionarecibir") Then
                    dsEntidades.Tables.Remove("informacionarecibir")
                End If
            End If

            ' Any ticked receipt field turns on the receipt export.
            drs = dsArchivos.Tables("CamposRecibos").Select("Seleccionar=True")
            fExportaRecibos = False
            If drs.Length > 0 Then
                If Not dsEntidades.Tables.Contains("Recibos") Then
                    Dim daRecibos As New MySql.Data.MySqlClient.MySqlDataAdapter("select * from recibos", bdTaltatecSocios)
                    daRecibos.FillSchema(dsEntidades, SchemaType.Mapped, "recibos")
                    For Each fila In dsEntidades.Tables("Entidades").Rows
                        daRecibos = New MySql.Data.MySqlClient.MySqlDataAdapter("select * from recibos where CodigoEntidad=@CodigoEntidad", bdTaltatecSocios)
                        daRecibos.SelectCommand.Parameters.AddWithValue("@CodigoEntidad", fila("CodigoEntidad"))
                        clFuncionesGenericas.TSFillMySQL(daRecibos, dsEntidades, "recibos", 2500)
                    Next
                End If
                'Eliminar los recibos de fincas eliminadas (ya que se han compactado con sus fincas correspondientes)
                For i = dsEntidades.Tables("recibos").Rows.Count - 1 To 0 Step -1
                    ' Rows are pruned before columns because this test needs CodigoEntidad and
                    ' CodigoRecibo, which the column filter may remove; selection is checked
                    ' against ds, whose entidades rows were never pruned.
                    rw = dsEntidades.Tables("recibos").Rows(i)
                    If ds.Tables("entidades").Select("Seleccionar=True and CodigoEntidad='" & rw("CodigoEntidad") & "'").Length = 0 Then
                        ' Movements of a discarded receipt are removed with it, so none remain
                        ' pointing at a receipt absent from the export.
                        For Each drm In dsEntidades.Tables("MovimientosRecibos").Select("CodigoRecibo='" & rw("CodigoRecibo") & "'")
                            dsEntidades.Tables("MovimientosRecibos").Rows.Remove(drm)
                        Next
                        dsEntidades.Tables("recibos").Rows.Remove(rw)
                    End If
                Next

                'Eliminar del recuento las columnas que no haya marcado el usuario
                drs = dsArchivos.Tables("CamposRecibos").Select("Seleccionar=False")
                For i = dsEntidades.Tables("recibos").Columns.Count - 1 To 0 Step -1
                    ' Same rule as for entity columns, using CamposRecibos.
                    If dsArchivos.Tables("CamposRecibos").Select("CodigoCampo='" & dsEntidades.Tables("recibos").Columns(i).ColumnName & "' and  Seleccionar=True", "", DataViewRowState.CurrentRows).Length = 0 Then
                        dsEntidades.Tables("recibos").Columns.Remove(dsEntidades.Tables("recibos").Columns(i))
                    End If
                Next
                ' A ticked CodigoCampo of Movimientos toggles the movements table, whichever
                ' receipt columns survived.
                fExportaRecibos = dsArchivos.Tables("CamposRecibos").Select("CodigoCampo='Movimientos' and Seleccionar=True").Length > 0
                If fExportaRecibos Then
                    Dim qs As String
                    ' Both enumeration joins are left joins, so movements lacking a type or
                    ' subtype still appear, with null descriptions.
                    qs = "SELECT idmovimiento, CodigoRecibo, tipomovimiento.descripcion as TipoMovimiento, Detalles, FechaMovimiento, FechaValor, Observaciones, subtipomovimiento.descripcion as SubtipoMovimiento FROM movimientosrecibos left join enumeraciones as tipomovimiento on tipomovimiento.idEnumeracion=movimientosrecibos.idTipoMovimiento left join enumeraciones as subtipomovimiento on subtipomovimiento.idEnumeracion=movimientosrecibos.idenumasociado"
                    If Not dsEntidades.Tables.Contains("MovimientosRecibos") Then
                        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(qs, bdTaltatecSocios)
                        da.FillSchema(dsEntidades, SchemaType.Mapped, "MovimientosRecibos")
                        ' Fetched per receipt still in the table, reading CodigoRecibo after the
                        ' column filter has run.
                        For Each fila In dsEntidades.Tables("Recibos").Rows
                            da = New MySql.Data.MySqlClient.MySqlDataAdapter(qs & " where CodigoRecibo=@CodigoRecibo", bdTaltatecSocios)
                            da.SelectCommand.Parameters.AddWithValue("@CodigoRecibo", fila("CodigoRecibo"))
                            clFuncionesGenericas.TSFillMySQL(da, dsEntidades, "MovimientosRecibos", 2500)
                        Next
                    End If
                Else
                    If dsEntidades.Tables.Contains("MovimientosRecibos") Then
                        dsEntidades.Tables.Remove("MovimientosRecibos")
                    End If
                End If
                ' A receipt table left with no columns is removed so it gets no worksheet.
                If dsEntidades.Tables("recibos").Columns.Count = 0 Then dsEntidades.Tables.Remove("Recibos")
            Else
                ' No receipt field ticked: receipts and their movements are both left out.
                If dsEntidades.Tables.Contains("Recibos") Then dsEntidades.Tables.Remove("Recibos")
                If dsEntidades.Tables.Contains("MovimientosRecibos") Then dsEntidades.Tables.Remove("MovimientosRecibos")
            End If

            ' Fincas follow the receipts' order: fetch if missing, prune rows by entity selection,
            ' then prune columns.
            drs = dsArchivos.Tables("Camposfincas").Select("Seleccionar=True")
            If drs.Length > 0 Then

                If Not dsEntidades.Tables.Contains("fincas") Then
                    Dim daFincas As New MySql.Data.MySqlClient.MySqlDataAdapter("select * from fincas", bdTaltatecSocios)
                    daFincas.FillSchema(dsEntidades, SchemaType.Mapped, "fincas")
                    For Each fila In dsEntidades.Tables("Entidades").Rows
                        daFincas = New MySql.Data.MySqlClient.MySqlDataAdapter("select * from fincas where CodigoEntidad=@CodigoEntidad", bdTaltatecSocios)
                        daFincas.SelectCommand.Parameters.AddWithValue("@CodigoEntidad", fila("CodigoEntidad"))
                        clFuncionesGenericas.TSFillMySQL(daFincas, dsEntidades, "fincas", 2500)
                    Next
                End If

                'Eliminar las fincas de entidades eliminadas (ya que se han compactado con sus recibos correspondientes)
                For i = dsEntidades.Tables("fincas").Rows.Count - 1 To 0 Step -1
                    rw = dsEntidades.Tables("Fincas").Rows(i)
                    ' As with receipts, the test runs against ds and so sees the user's current
                    ' ticks.
                    If ds.Tables("entidades").Select("Seleccionar=True and CodigoEntidad='" & rw("CodigoEntidad") & "'").Length = 0 Then
                        dsEntidades.Tables("fincas").Rows.Remove(rw)
                    End If
                Next

                'Eliminar del recuento las columnas que no haya marcado el usuario
                drs = dsArchivos.Tables("Camposfincas").Select("Seleccionar=False")
                For i = dsEntidades.Tables("fincas").Columns.Count - 1 To 0 Step -1
                    If dsArchivos.Tables("CamposFincas").Select("CodigoCampo='" & dsEntidades.Tables("fincas").Columns(i).ColumnName & "' and Seleccionar=True", "", DataViewRowState.CurrentRows).Length = 0 Then
                        dsEntidades.Tables("fincas").Columns.Remove(dsEntidades.Tables("fincas").Columns(i))
                    End If
                Next
            Else
                If dsEntidades.Tables.Contains("Fincas") Then dsEntidades.Tables.Remove("Fincas")
            End If

            Dim registroDestinatario As New ClosedXML.Excel.XLWorkbook
            ' Removed when every entity column was unticked, which yields no entity sheet and
            ' makes ExportarAExcel receive Nothing below.
            If dsEntidades.Tables("entidades").Columns.Count = 0 Then
                dsEntidades.Tables.Remove(dsEntidades.Tables("entidades"))
            End If
            ' ClosedXML adds one worksheet for each table left in the DataSet.
            registroDestinatario.AddWorksheet(dsEntidades)

            ' When the entity table remains it is passed alongside the workbook; dcn and dsc are
            ' passed through unchanged.
            If Not dsEntidades.Tables.Contains("entidades") Then
                ExportarAExcel(registroDestinatario, Nothing, dcn, dsc)
            Else
                ExportarAExcel(registroDestinatario, dsEntidades.Tables("entidades"), dcn, dsc)
            End If

        Catch ex As Exception
            ' Every failure, including the empty-selection check and database errors, ends here as
            ' a message box and is not rethrown.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
