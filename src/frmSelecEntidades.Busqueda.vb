' Runs the entity search behind this form and shows the result in a grid. btBuscar_Click turns
' each row of the "parametrosbusqueda" table into its own MySQL query and loads each result as a
' table keyed by entity code. A Boolean column records which entities each query returned, and
' only entities for which the AND/OR/NOT expression built from those rows holds are kept. It then
' loads the related fincas, recibos and movimientos, trims them to the kept entities, adds
' per-entity totals, binds the grid and stores counts in the current header row.
' SoloLecturaControles gates the action controls, and the search box filters the bound view
' through ObtieneFiltro.
Imports MySql.Data.MySqlClient
Imports System.Reflection
Imports System.Linq
Imports cablin
Imports cablin.clFuncionesGenericas
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ClosedXML
Imports ClosedXML.Excel

Partial Public Class frmSelecEntidades
    Inherits tsFormulario

#Region "Variables globales al formulario"

#End Region

#Region "Controles"

#End Region

#Region "Subs"

    ''' <summary>
    ''' Locks or unlocks the action controls, and when locking also empties the current result.
    ''' Permissions are read again on every call, so an action button is enabled only when
    ''' SoloLectura is False and the user holds the matching execution permission.
    ''' </summary>
    Public Sub SoloLecturaControles(ByVal SoloLectura As Boolean)
        Dim PermisoExportarAExcel As Boolean = clCab.CompruebaPermisos("VAR.EXPORTAREXCEL", dsc.idUsuario, clCabLin.TiposPermisosEnum.Ejecucion)
        Dim PermisoEnviosSMS As Boolean = clCab.CompruebaPermisos("VAR.ENVIOSMS", dsc.idUsuario, clCabLin.TiposPermisosEnum.Ejecucion)
        Dim PermisoInformes As Boolean = clCab.CompruebaPermisos("VAR.LISTADOSEINFORMES", dsc.idUsuario, clCabLin.TiposPermisosEnum.Ejecucion)
        Dim PermisoCartas As Boolean = clCab.CompruebaPermisos("VAR.CARTAS", dsc.idUsuario, clCabLin.TiposPermisosEnum.Ejecucion)
        Dim PermisoEnviarEmail As Boolean = clCab.CompruebaPermisos("VAR.ENVIAREMAIL", dsc.idUsuario, clCabLin.TiposPermisosEnum.Ejecucion)

        tsddModeloCartaCE.ReadOnly = SoloLectura
        tsddModeloCarta.ReadOnly = SoloLectura
        tsddModeloInforme.ReadOnly = SoloLectura
        tsddOrdenCartas.ReadOnly = SoloLectura
        tsddOrdenInformes.ReadOnly = SoloLectura
        cbGenerarCartaNoEmail.Enabled = Not SoloLectura
        tbAsunto.ReadOnly = SoloLectura
        tbCuerpo.ReadOnly = SoloLectura
        ' With Boolean operands And gives a logical result, so the button stays disabled if either
        ' condition fails.
        btCorreosElectronicos.Enabled = Not SoloLectura And PermisoEnviarEmail
        btEnviarSMS.Enabled = Not SoloLectura And PermisoEnviosSMS
        btExportar.Enabled = Not SoloLectura And PermisoExportarAExcel
        tsddModeloCarta.ReadOnly = SoloLectura
        btEnvioCartas.Enabled = Not SoloLectura And PermisoCartas
        tsddModeloInforme.Enabled = Not SoloLectura
        btGenerarInforme.Enabled = Not SoloLectura And PermisoInformes
        tbBusqueda.ReadOnly = SoloLectura
        btMarcar.Enabled = Not SoloLectura
        btDesmarcar.Enabled = Not SoloLectura
        tsrejArchivosAdjuntos.Enabled = Not SoloLectura
        ' Locking discards the loaded result but keeps the "entidades" table and its columns, so
        ' the DataView bound to the grid still points at a table, now with no rows.
        If SoloLectura Then
            If ds.Tables.Count > 0 Then
                ' The loop runs backwards because removing a table shifts the indexes of the
                ' tables after it.
                For i As Integer = ds.Tables.Count - 1 To 0 Step -1
                    If ds.Tables(i).TableName = "entidades" Then
                        ds.Tables("entidades").Rows.Clear()
                    Else
                        ds.Tables.Remove(ds.Tables(i))
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Searches in stages. First it builds a boolean expression over sentinel columns B0..Bn. Then
    ''' it loads the base table E0 and one table E_k per parameter row, sets B_k on the E0 rows
    ''' found in E_k, and drops rows where the expression is false. Finally it loads and trims
    ''' fincas, recibos and movimientos, computes totals and binds the grid. On any error the
    ''' message is shown and the previous grid binding is left untouched.
    ''' </summary>
    Private Sub btBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBuscar.Click
        Dim cad As String
        Dim drParam As DataRow()
        Dim i, j, k As Integer
        Dim NumFincas, NumMovimientos, NumRecibos As Integer
        Dim Condic As String
        Dim Con As Condiciones
        Dim doTipoConsulta, doFinca, doRecibo, doMovimiento As MySqlDataAdapter
        Dim dcx As DataColumn
        Dim drx As DataRow
        Dim TC As Type
        Dim mi As MethodInfo
        Dim argslm(0) As Object

        ' Runs before ds is replaced below, while the grid is still bound to the previous result.
        Me.tdEntidades.UpdateData()

        'Creamos un nuevo dataset para ir volcando los resultados
        ds = New DataSet
        k = 0
        ' Row order matters: the k-th returned row becomes column B_k and table E_k, and the
        ' expression built next refers to columns by that same position.
        drParam = clCab.dsDatos.Tables("parametrosbusqueda").Select("", "", DataViewRowState.CurrentRows)
        Try
            Esperar(Me.ParentForm, "Realizando búsqueda, por favor espere...")
            cad = ""
            'En primer lugar ponemos los criterios a aplicar a la tabla virtual que se formará con
            'los criterios y sentencias seleccionadas
            For Each drx In drParam
                k += 1
                If k > 1 Then
                    ' The joining operator is taken from the current row but only from the second
                    ' row onward; the first row's YOOE is used later to join the whole expression
                    ' to B0.
                    Select Case drx("YOOE")
                        Case "Y"
                            cad = cad & " and "
                        Case "O"
                            cad = cad & " or "
                    End Select
                End If
                If drx("NO") Then
                    cad &= "Not "
                End If
                If drx("AbrirParentesis") Then
                    cad = cad & "("
                End If
                ' Worked example: rows (Y), (O, NO, AbrirParentesis), (Y, CerrarParentesis) give
                ' "B1 or Not (B2 and B3)".
                cad = cad & "B" & k.ToString
                If drx("CerrarParentesis") Then
                    cad = cad & ")"
                End If
            Next

            'Si hay filas en la tabla de parámetros hay que filtrar las entidades
            'sobre las que se aplique la consulta
            If drParam.Length > 0 Then
                If drParam(0)("YOOE") = "Y" Then
                    cad = "B0 and (" & cad & ")"
                Else
                    cad = "B0 or (" & cad & ")"
                End If
            End If
            'Esta variable recogera las instrucciones SQL
            Dim sql As String
            'El primer objeto data adapter rescatará la tabla base en la que se apoyará todo el conjunto
            'de entidades para filtrar
            sql = CreaInstrucionMYSQLInicial()
            doTipoConsulta = New MySqlDataAdapter(sql, bdTaltatecSocios)
            ' Relaxed constraints let the sentinel columns and merged tables coexist with the keys
            ' set below while rows are still being combined.
            ds.EnforceConstraints = False
            'Coge la tabla base y define la estructura
            doTipoConsulta.FillSchema(ds, SchemaType.Mapped, "E0")
            'Le añadimos una columna que contendrá valores booleanos y que servirán de centinela
            dcx = New DataColumn("B0", GetType(Boolean))
            ' True while filling, so every base entity starts with B0 = True. It is switched to
            ' False right after, so rows that enter E0 only through a later Merge get B0 = False.
            dcx.DefaultValue = True
            ds.Tables("E0").Columns.Add(dcx)
            'Rellenamos la tabla con los valores de la tabla base
            TSFill(doTipoConsulta, ds, "E0", 20000)
            'Una vez relleno el dataset, el valor por defecto de esta columna pasa a ser False
            ds.Tables("E0").Columns("B0").DefaultValue = False
            'Una misma idea con una columna que servirá para definir las filas del conjunto resultado
            dcx = New DataColumn("Seleccionar", GetType(Boolean))
            ' Default True means that, without parameter rows, every loaded entity stays selected.
            dcx.DefaultValue = True
            ds.Tables("E0").Columns.Add(dcx)
            'Iniciamos el contador a 0 , que indica que todavía no se ha lanzado ninguna consulta
            i = 0
            'Para todas las condiciones de la tabla de parámetros se va lanzando
            'su subconsulta correspondiente
            If drParam.Length > 0 Then
                For Each drx In drParam
                    'Incrementamos el contador de consultas
                    i += 1
                    'Creamos un objeto de condiciones y obtenemos el método que genera la declaración sql correspondiente
                    Con = New Condiciones
                    TC = GetType(Condiciones)
                    ' The SQL builder is found by name: a Condicion of "FINCAS" resolves to
                    ' Condiciones.MYSQL_FINCAS and receives the parameter row as its single
                    ' argument. If no method has that name, mi is Nothing and Invoke throws, which
                    ' ends in the Catch message.
                    mi = TC.GetMethod("MYSQL_" & drx("Condicion").ToString.Replace(" ", String.Empty))
                    ReDim argslm(0)
                    argslm(0) = drx
                    'Grabamos la sentencia sql en la variable declarativa
                    Condic = CStr(mi.Invoke(Con, argslm))
                    'Una vez obtenida la condición sql, podemos crear la instrucción de consulta
                    doTipoConsulta = New MySqlDataAdapter(Condic, bdTaltatecSocios)

                    'Una vez creada añadimos al final la columna que utilizaremos como centinela
                    TSFillSchema(doTipoConsulta, ds, SchemaType.Mapped, "E" & i.ToString, 20000)
                    dcx = New DataColumn("B" & i.ToString, GetType(Boolean))
                    ' True while filling marks every row returned by this condition's query.
                    dcx.DefaultValue = True
                    ds.Tables("E" & i.ToString).Columns.Add(dcx)
                    'Rellenamos la tabla virtual de selección para la condición actual
                    TSFill(doTipoConsulta, ds, "E" & i.ToString, 20000)
                    'Creamos la clave primaria de la tabla actual. Es el código de entidad
                    ds.Tables("E" & i.ToString).PrimaryKey = New DataColumn() {ds.Tables("E" & i.ToString).Columns("codigoentidad")}

                    If drx("Condicion") = "FINCAS" Then
                        'Seleccionamos las fincas asociadas a las entidades seleccionadas
                        NumFincas += 1
                        ' This builds the name "MYSQL_FINCAS_FINCAS", a second query returning the
                        ' fincas tied to this condition. The result is numbered F1, F2...
                        ' independently of the E tables.
                        mi = TC.GetMethod("MYSQL_FINCAS_" & drx("Condicion").ToString.Replace(" ", String.Empty))
                        ReDim argslm(0)
                        argslm(0) = drx
                        Condic = CStr(mi.Invoke(Con, argslm))
                        doFinca = New MySqlDataAdapter(Condic, bdTaltatecSocios)
                        TSFillSchema(doFinca, ds, SchemaType.Mapped, "F" & NumFincas.ToString, 20000)
                        TSFill(doFinca, ds, "F" & NumFincas.ToString, 20000)
                        ds.Tables("F" & NumFincas.ToString).PrimaryKey = New DataColumn() {ds.Tables("F" & NumFincas.ToString).Columns("idFinca")}
                    End If

                    If drx("Condicion") = "RECIBOS" Then
                        'Seleccionamos los recibos asociados a las entidades seleccionadas
                        NumRecibos += 1
                        mi = TC.GetMethod("MYSQL_RECIBOS_" & drx("Condicion").ToString.Replace(" ", String.Empty))
                        ReDim argslm(0)
                        argslm(0) = drx
                        Condic = CStr(mi.Invoke(Con, argslm))
                        doRecibo = New MySqlDataAdapter(Condic, bdTaltatecSocios)
                        TSFillSchema(doRecibo, ds, SchemaType.Mapped, "R" & NumRecibos.ToString, 20000)
                        TSFill(doRecibo, ds, "R" & NumRecibos.ToString, 20000)
                        ' Receipts are keyed by CodigoRecibo so that merging R2.. into R1 later
                        ' matches duplicates instead of appending them.
                        ds.Tables("R" & NumRecibos.ToString).PrimaryKey = New DataColumn() {ds.Tables("R" & NumRecibos.ToString).Columns("CodigoRecibo")}
                    End If

                    If drx("Condicion") = "RECIBOS" Then
                        'Seleccionamos los movimientos asociados a los recibos seleccionados
                        mi = TC.GetMethod("MYSQL_RECIBOS_MOVIMIENTOSRECIBOS")
                        ReDim argslm(0)
                        argslm(0) = drx
                        Condic = CStr(mi.Invoke(Con, argslm))
                        ' An empty SQL string means there are no movements to load for this
                        ' condition. NumMovimientos is then not incremented, which keeps the M
                        ' tables numbered without gaps for the merge loop.
                        If Condic <> "" Then
                            NumMovimientos += 1
                            doMovimiento = New MySqlDataAdapter(Condic, bdTaltatecSocios)
                            TSFillSchema(doMovimiento, ds, SchemaType.Mapped, "M" & NumMovimientos.ToString, 20000)
                            TSFill(doMovimiento, ds, "M" & NumMovimientos.ToString, 20000)
                            ds.Tables("M" & NumMovimientos.ToString).PrimaryKey = New DataColumn() {ds.Tables("M" & NumMovimientos.ToString).Columns("idmovimiento")}
                        End If
                    End If

                Next
                'Una vez que se han cargado en memoria todos los select filtrados, hay que proceder
                'a irlos mezclando en la tabla final
                For j = 1 To drParam.Length
                    ' Set to False before merging, so when Merge adds column B_j to E0 the
                    ' existing E0 rows do not start as matches. The loop below then sets B_j =
                    ' True only on E0 rows whose codigoentidad is a key in E_j.
                    ds.Tables("E" & j.ToString).Columns("B" & j.ToString).DefaultValue = False
                    ds.Tables("E0").Merge(ds.Tables("E" & j.ToString), True, MissingSchemaAction.Add)
                    If j = drParam.Length Then
                        ' The expression is attached only on the last pass, once every column
                        ' B0..Bn it names exists in E0.
                        ds.Tables("E0").Columns("Seleccionar").Expression = cad
                    End If
                    ' Iterates backwards because the last pass removes rows, and removal would
                    ' shift the indexes not yet visited.
                    For k = ds.Tables("E0").Rows.Count - 1 To 0 Step -1
                        drx = ds.Tables("E0").Rows(k)
                        'Comprobamos si la clave de la entidad está contenida en el conjunto de búsqueda actual
                        If ds.Tables("E" & j.ToString).Rows.Contains(drx("codigoentidad")) Then
                            drx("B" & j.ToString) = True
                        End If

                        ' The row's own B_j is set just above, before Seleccionar is read, so the
                        ' expression already sees this pass's flag.
                        If j = drParam.Length Then
                            If Not drx("Seleccionar") Then
                                ds.Tables("E0").Rows.Remove(drx)
                            End If
                        End If
                    Next
                Next

                'Mezclamos en la primera tabla de cada tipo las fincas, recibos y movimientos obtenidos
                For j = 2 To NumFincas
                    ds.Tables("F1").Merge(ds.Tables("F" & j.ToString), True, MissingSchemaAction.Add)
                Next
                For j = 2 To NumRecibos
                    ds.Tables("R1").Merge(ds.Tables("R" & j.ToString), True, MissingSchemaAction.Add)
                Next
                For j = 2 To NumMovimientos
                    ds.Tables("M1").Merge(ds.Tables("M" & j.ToString), True, MissingSchemaAction.Add)
                Next
            End If
            ' Dropping the expression turns Seleccionar into an ordinary column the user can tick
            ' or untick in the grid.
            ds.Tables("E0").Columns("Seleccionar").Expression = ""
            ds.Tables("E0").Columns("Seleccionar").ReadOnly = False
            ds.Tables("E0").TableName = "entidades"

            Dim dta, dtf, dtr, dtm As DataTable
            ' The totals columns are added only after merging, so they belong to the final table
            ' alone.
            ds.Tables("entidades").Columns.Add("TotalExtensivoRegadio", GetType(Double))
            ds.Tables("entidades").Columns.Add("TotalExtensivoSecano", GetType(Double))
            ds.Tables("entidades").Columns.Add("TotalOlivarRegadio", GetType(Double))
            ds.Tables("entidades").Columns.Add("TotalOlivarSecano", GetType(Double))
            ds.Tables("entidades").Columns.Add("TotalFrutal", GetType(Double))
            ds.Tables("entidades").Columns.Add("TotalDehesa", GetType(Double))
            ds.Tables("entidades").Columns.Add("TotalFincas", GetType(Double))
            ds.Tables("entidades").Columns.Add("TotalRecibos", GetType(Double))
            ds.Tables("entidades").Columns.Add("NumeroRecibos", GetType(Double))
            ds.Tables("entidades").Columns.Add("TotalRecibosPendientes", GetType(Double))
            ds.Tables("entidades").Columns.Add("NumeroRecibosPendientes", GetType(Double))
            dta = ds.Tables("entidades")

            'Si se ha filtrado por fincas se usan las obtenidas; si no, se cargan todas
            If NumFincas > 0 Then
                ds.Tables("F1").TableName = "fincas"
            Else
                doFinca = New MySqlDataAdapter(Condiciones.ObtieneSqlFincas("true"), bdTaltatecSocios)
                TSFill(doFinca, ds, "fincas", 20000)
            End If

            'Dejamos solo las fincas de las entidades seleccionadas
            dtf = ds.Tables("fincas")
            If dtf.Rows.Count > 0 Then
                ' Inner join on codigoentidad compared as text, keeping the finca side (drd), so
                ' only fincas of the remaining entities survive.
                Dim rly() As DataRow = dta.AsEnumerable.Join(dtf.AsEnumerable,
                                        Function(dr1) dr1("codigoentidad").ToString,
                                        Function(dr2) dr2("codigoentidad").ToString,
                                        Function(drm, drd) drd).ToArray()
                ' CopyToDataTable throws on an empty sequence, so an empty join instead clears the
                ' existing table and keeps its columns for the Compute calls below.
                If rly.Length > 0 Then
                    Dim dt As New DataTable("fincasfiltrados")
                    dt = rly.CopyToDataTable
                    ds.Tables.Remove(ds.Tables("fincas"))
                    dt.TableName = "fincas"
                    ds.Tables.Add(dt)
                Else
                    dtf.Rows.Clear()
                    dtf.AcceptChanges()
                End If
            Else
                dtf.Rows.Clear()
                dtf.AcceptChanges()
            End If


            For Each dra As DataRow In ds.Tables("entidades").Rows
                ' Compute returns DBNull when an entity has no fincas, so its totals are left
                ' empty rather than 0. The filter quotes CodigoEntidad as a string literal.
                dra("TotalExtensivoRegadio") = ds.Tables("fincas").Compute("sum(HasExtensivoRegadio)", "CodigoEntidad='" & dra("CodigoEntidad") & "'")
                dra("TotalExtensivoSecano") = ds.Tables("fincas").Compute("sum(HasExtensivoSecano)", "CodigoEntidad='" & dra("CodigoEntidad") & "'")
                dra("TotalOlivarRegadio") = ds.Tables("fincas").Compute("sum(HasOlivarRegadio)", "CodigoEntidad='" & dra("CodigoEntidad") & "'")
                dra("TotalOlivarSecano") = ds.Tables("fincas").Compute("sum(HasOlivarSecano)", "CodigoEntidad='" & dra("CodigoEntidad") & "'")
                dra("TotalFrutal") = ds.Tables("fincas").Compute("sum(HasFrutal)", "CodigoEntidad='" & dra("CodigoEntidad") & "'")
                dra("TotalDehesa") = ds.Tables("fincas").Compute("sum(HasDehesa)", "CodigoEntidad='" & dra("CodigoEntidad") & "'")
                dra("TotalFincas") = ds.Tables("fincas").Compute("sum(TotalHas)", "CodigoEntidad='" & dra("CodigoEntidad") & "'")
            Next
            'Corresponde ahora igual ajuste si existen recibos en la DB
            If NumRecibos > 0 Then
                ds.Tables("R1").TableName = "recibos"
            Else    'Si no han entrado en las consultas, hay que cargar los recibos aparte
                doRecibo = New MySqlDataAdapter(Condiciones.ObtieneSqlRecibos("true"), bdTaltatecSocios)
                TSFill(doRecibo, ds, "recibos", 20000)
            End If
            dtr = ds.Tables("recibos")
            If dtr.Rows.Count > 0 Then
                Dim rlr() As DataRow = dta.AsEnumerable.Join(dtr.AsEnumerable,
                                        Function(dr1) dr1("codigoentidad").ToString,
                                        Function(dr2) dr2("codigoentidad").ToString,
                                        Function(drm, drd) drd).ToArray()
                If rlr.Length > 0 Then
                    Dim dt As New DataTable("recibosfiltrados")
                    dt = rlr.CopyToDataTable
                    ds.Tables.Remove(ds.Tables("recibos"))
                    dt.TableName = "recibos"
                    ds.Tables.Add(dt)
                Else
                    dtr.Rows.Clear()
                    dtr.AcceptChanges()
                End If
            Else
                dtr.Rows.Clear()
                dtr.AcceptChanges()
            End If

            'Corresponde ahora igual ajuste si existen movimientosrecibos en la DB
            If NumMovimientos > 0 Then
                ds.Tables("M1").TableName = "MovimientosRecibos"
            Else    'Si no han entrado en las consultas, hay que cargar los movimientos aparte
                doRecibo = New MySqlDataAdapter(Condiciones.obtienesqlMovimientosRecibos("true"), bdTaltatecSocios)
                TSFill(doRecibo, ds, "MovimientosRecibos", 20000)
            End If
            dtm = ds.Tables("MovimientosRecibos")
            ' Read again because the trimming above may have replaced the "recibos" table object.
            dtr = ds.Tables("recibos")
            ' Movements are matched against the already trimmed receipts by codigorecibo. When
            ' either table is empty, the movements table is left as loaded.
            If dtr.Rows.Count > 0 And dtm.Rows.Count > 0 Then
                Dim rlm() As DataRow = dtr.AsEnumerable.Join(dtm.AsEnumerable,
                                        Function(dr1) dr1("codigorecibo").ToString,
                                        Function(dr2) dr2("codigorecibo").ToString,
                                        Function(drm, drd) drd).ToArray()
                If rlm.Length > 0 Then
                    Dim dt As New DataTable("recibosfiltrados")
                    dt = rlm.CopyToDataTable
                    ds.Tables.Remove(ds.Tables("MovimientosRecibos"))
                    dt.TableName = "MovimientosRecibos"
                    ds.Tables.Add(dt)
                Else
                    dtm.Rows.Clear()
                    dtm.AcceptChanges()
                End If
            End If

            For Each dra As DataRow In ds.Tables("entidades").Rows
                ' Both sums and counts come from the trimmed receipts. Pending receipts are those
                ' with FechaPago null; an entity with no receipts gets DBNull sums and a count of
                ' 0.
                dra("TotalRecibos") = ds.Tables("recibos").Compute("sum(Importe)", "CodigoEntidad='" & dra("CodigoEntidad") & "'")
                dra("NumeroRecibos") = ds.Tables("recibos").Select("CodigoEntidad='" & dra("CodigoEntidad") & "'").Count
                dra("TotalRecibosPendientes") = ds.Tables("recibos").Compute("sum(Importe)",
                                                                             "CodigoEntidad='" & dra("CodigoEntidad") & "' and FechaPago is null")
                dra("NumeroRecibosPendientes") = ds.Tables("recibos").Select("FechaPago is null and CodigoEntidad='" & dra("CodigoEntidad") & "'").Count
            Next
            ' Accepting changes marks the computed totals as unchanged, so only the user's later
            ' edits show up as modifications.
            ds.Tables("entidades").AcceptChanges()
            dv = New DataView(ds.Tables("entidades"))
            tdEntidades.SetDataBinding(dv, "", True)
            ' A successful search unlocks the actions, which also enables the buttons the user has
            ' permissions for.
            SoloLecturaControles(False)
            'Grabar el resultado, total de entidades seleccionadas
            clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:TotalEntidades", dv.Count, False, True, False)
            If NumRecibos > 0 Then
                clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:NumeroRecibos", ds.Tables("recibos").Rows.Count, False, True, False)
                clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:ImporteRecibos", ds.Tables("recibos").Compute("sum(Importe)", ""), False, True, False)
            Else
                clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:NumeroRecibos", 0, False, True, False)
                clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:ImporteRecibos", 0, False, True, False)
            End If
        Catch ex As System.Exception
            DetenerEspera(Me.ParentForm)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error en la Consulta")
        Finally
            ' The wait indicator may already be stopped by the Catch, so the second stop is
            ' guarded and its errors are ignored.
            Try
                DetenerEspera(Me.ParentForm)
            Catch ex As System.Exception
            End Try
        End Try


    End Sub

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Empty text removes the filter. Any other text matches rows where the text appears anywhere
    ''' in one of the eight listed columns.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        If tbBusqueda.Text = "" Then
            dv.RowFilter = ""
        Else
            dv.RowFilter = ObtieneFiltro({"DocumentoIdentidad", "Direccion", "RazonSocial", "Poblacion", "CodigoEntidad", "NombreRepresentante", "ApellidosRepresentante", "DocumentoIdentidadRepresentante"}, tbBusqueda.Text)
        End If
    End Sub
    ''' <summary>
    ''' Builds a DataView RowFilter that ORs a LIKE '%text%' test over every field in Campos.
    ''' Example: Campos {"A","B"} and text O'Ne% give " (A like '%O''Ne[%]%' OR B like
    ''' '%O''Ne[%]%')". An empty Campos array leaves filtro empty, so Substring(4) throws and the
    ''' Catch passes that exception up.
    ''' </summary>
    Function ObtieneFiltro(ByVal Campos As String(), ByVal Busqueda As String) As String
        Dim filtro, cadc As String
        Try
            filtro = ""
            'Escapamos comillas y comodines para que el texto se busque literalmente
            Dim BusquedaSegura As New System.Text.StringBuilder
            If Busqueda IsNot Nothing Then
                For Each c As Char In Busqueda
                    Select Case c
                        ' In RowFilter syntax, brackets make *, % and the brackets themselves
                        ' literal characters rather than wildcards.
                        Case "["c, "]"c, "*"c, "%"c
                            BusquedaSegura.Append("[").Append(c).Append("]")
                        Case "'"c
                            ' A single quote is doubled so it does not close the string literal in
                            ' the filter.
                            BusquedaSegura.Append("''")
                        Case Else
                            BusquedaSegura.Append(c)
                    End Select
                Next
            End If
            For Each cadc In Campos
                filtro &= " OR " & cadc & " like '%" & BusquedaSegura.ToString & "%'"
            Next
            ' Substring(4) removes the leading " OR " added before the first field.
            ObtieneFiltro = " (" & filtro.Substring(4) & ")"
        Catch ex As System.Exception
            Throw ex
        End Try
    End Function

#End Region

End Class
