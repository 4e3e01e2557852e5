' Defines a saved search: the user ticks which fields of entities, estates (fincasmunicipios) and
' receipts to include. On load the form opens a MySQL connection, binds the header/line editor
' clCab to the busquedas table, and builds three checklist tables from the columns of those
' queries, labelled from enumeraciones. Before clCab stores a header, each checklist table is
' written to an XML string in a header column. When a stored header is shown (state EXISTE), those
' strings are read back to restore the ticks. State S/I is the empty state: entering it clears
' attachments and loaded entities, and closing the form in any other state asks for confirmation.
Imports cablin
Imports tsl5.bbdd
Imports tsl5.cadenas
Imports c1.Win.C1TrueDBGrid
Imports cablin.clFuncionesGenericas
Imports ProcesosClienteTaltatecSocios.Globales
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class frmSelecEntidades
    Inherits tsFormulario

    ''' <summary>
    ''' Closing is only questioned when clCab is not in the "S/I" state; answering No cancels the
    ''' close, so any other state is treated as work that could be lost.
    ''' </summary>
    Private Sub frmSelecEntidades_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If clCab.Estado <> "S/I" Then
            e.Cancel = MsgBox("¿Está seguro de salir de la aplicación?", vbCritical + vbYesNo + vbQuestion, "¡Atención!") = MsgBoxResult.No
        End If
    End Sub
    ''' <summary>
    ''' Builds everything the other handlers rely on: the connection, clCab, and the dsArchivos
    ''' tables Archivos, CamposEntidades, CamposFincas and CamposRecibos. Any exception stops the
    ''' build where it happens and is only shown in a message box, so later handlers may find some
    ''' of these tables missing.
    ''' </summary>
    Private Sub frmSelecEntidades_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CamposEntidades As MySqlDataAdapter
        Dim CamposFincas As MySqlDataAdapter
        Dim CamposRecibos As MySqlDataAdapter
        Dim dc, camposE, dcCodigoFincas, CamposUsuario, dcCodigoRecibos As DataColumn
        Dim drEnums As DataRow
        Dim drEnumeracion As DataRow
        Dim dtCamposUsuario As DataTable
        Dim dtfincasEnumeraciones As DataTable
        Dim dtentidadesEnumeraciones As DataTable
        Dim dtreciboEnumeraciones As DataTable
        Dim dv As DataView
        Dim dv2 As DataView
        Dim dv3 As DataView
        Try
            AgregaBarraGenerica(Me, tlbBarraGenerica)
            ' Connection details come from the first entry of dcn.BasesDatos; the connection stays
            ' open for the form's lifetime, is shared by clCab and every lookup window, and is
            ' disposed in FormClosed.
            bdTaltatecSocios = New MySqlConnection(GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()
            ' clCab edits rows of the busquedas table over this connection; its events
            ' AntesDeAlmacenarCabecera, EstadoCambiado, InicializaVentanas and DespuesAsignarValor
            ' are handled further down.
            clCab = New clCabLin(Me, "busquedas", bdTaltatecSocios, False, "", "", "", "AP.SELECENTIDADES", dsc.idUsuario)
            ' The NO and parenthesis columns of the parametrosbusqueda lines are retyped to
            ' Boolean so they hold True/False rather than their loaded type.
            clCab.dsDatos.Tables("parametrosbusqueda").Columns("NO").DataType = GetType(Boolean)
            clCab.dsDatos.Tables("parametrosbusqueda").Columns("AbrirParentesis").DataType = GetType(Boolean)
            clCab.dsDatos.Tables("parametrosbusqueda").Columns("CerrarParentesis").DataType = GetType(Boolean)
            ' Archivos holds the attachment list shown in tsrejArchivosAdjuntos through
            ' dvArchivos; its rows are cleared each time clCab enters the S/I state.
            Dim dtArchivos As New DataTable("Archivos")
            Dim dcArchivo As New DataColumn("Archivo", GetType(String))
            dtArchivos.Columns.Add(dcArchivo)
            dc = New DataColumn("Adjuntar", GetType(String))
            dtArchivos.Columns.Add(dc)
            dsArchivos.Tables.Add(dtArchivos)
            dvArchivos = New DataView(dsArchivos.Tables("Archivos"))
            tsrejArchivosAdjuntos.SetDataBinding(dvArchivos, "", True)
            tsrejArchivosAdjuntos.Splits(0).DisplayColumns("ADJUNTAR ARCHIVO").Style.BackgroundImage = My.Resources.Adjuntar
            Dim mnArchivos As New ContextMenu
            mnArchivos.Name = "MenuArchivos"
            ' The attachment grid's right-click menu has a single item, miEliminaAdjunto.
            mnArchivos.MenuItems.Add(miEliminaAdjunto)
            tsrejArchivosAdjuntos.ContextMenu = mnArchivos

            ' Only entidades.* plus four aliased columns (NombreMunicipio, NombreProvincia,
            ' Comarca, CausaBaja) are selected; the other joined tables contribute no columns, so
            ' the entity checklist lists every entidades column followed by those four names.
            Dim consultaEntidades = "select entidades.*, municipios.Nombre as NombreMunicipio, provincias.Nombre as NombreProvincia, comarcas.Nombre as Comarca, " &
                "enumeraciones.descripcion as CausaBaja " &
                "FROM entidades " &
                "left join enumeraciones on enumeraciones.idenumeracion=entidades.idcausabaja " &
                "left join fincasmunicipios on fincasmunicipios.codigoentidad=entidades.codigoentidad " &
                " left join recibosultimomovimiento on recibosultimomovimiento.codigoentidad=entidades.codigoentidad " &
                " left join movimientosrecibos on movimientosrecibos.codigorecibo=recibosultimomovimiento.codigorecibo " &
                " left join entidadesrelacionadas on entidadesrelacionadas.codigoentidadhija=entidades.codigoentidad" &
                "" &
                " left join informacionarecibir on informacionarecibir.codigoentidad=entidades.codigoentidad" &
                " left join organosmunicipios on organosmunicipios.codigoentidad=entidades.codigoentidad" &
                " left join municipios on entidades.codigomunicipio=municipios.codigomunicipio" &
                " left join comarcas on comarcas.codigocomarca=municipios.codigocomarca" &
                " left join provincias on provincias.codigoprovincia=municipios.codigoprovincia"


            CamposEntidades = New MySqlDataAdapter(consultaEntidades, bdTaltatecSocios)
            CamposFincas = New MySqlDataAdapter("select * from fincasmunicipios", bdTaltatecSocios)
            CamposRecibos = New MySqlDataAdapter("select * from recibos", bdTaltatecSocios)
            '---entidades--'
            TSFillSchemaMySQL(CamposEntidades, dsArchivos, SchemaType.Mapped, "entidades", 2500)

            ' CamposEntidades is a checklist with one row per column of the entidades schema,
            ' Seleccionar starting False. Its CodigoCampo values are the keys that EstadoCambiado
            ' uses to match saved selections.
            dtCamposUsuario = New DataTable("CamposEntidades")
            camposE = New DataColumn("CodigoCampo", GetType(String))
            dtCamposUsuario.Columns.Add(camposE)
            CamposUsuario = New DataColumn("Seleccionar", GetType(Boolean))
            dtCamposUsuario.Columns.Add(CamposUsuario)
            dc = New DataColumn("Descripcion", GetType(String))
            dtCamposUsuario.Columns.Add(dc)
            dsArchivos.Tables.Add(dtCamposUsuario)
            For Each camposE In dsArchivos.Tables("entidades").Columns
                drEnums = dsArchivos.Tables("CamposEntidades").NewRow
                drEnums("Seleccionar") = False
                drEnums("CodigoCampo") = camposE.ColumnName
                ' The label is looked up with the code "CENT." plus the column name; for example,
                ' column Comarca reads the enumeraciones row with codigo='CENT.Comarca'. When no
                ' row exists, the description is an empty string. This runs one query per column.
                drEnumeracion = LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "codigo='CENT." & camposE.ColumnName & "'", "", 0, False, True, Nothing)
                If Not (drEnumeracion Is Nothing) Then
                    drEnums("Descripcion") = drEnumeracion("Descripcion")
                Else
                    drEnums("Descripcion") = ""
                End If
                dsArchivos.Tables("CamposEntidades").Rows.Add(drEnums)
            Next
            ' InformacionARecibir is added by hand after the schema columns because none of the
            ' informacionarecibir columns are part of the query.
            drEnums = dsArchivos.Tables("CamposEntidades").NewRow
            drEnums("Seleccionar") = False
            drEnums("CodigoCampo") = "InformacionARecibir"
            drEnums("Descripcion") = "Tipos de información a recibir"
            dsArchivos.Tables("CamposEntidades").Rows.Add(drEnums)
            dv = New DataView(dsArchivos.Tables("CamposEntidades"))
            tsrejCamposEntidades.SetDataBinding(dv, "", True)

            '---Fincas---'
            TSFillSchemaMySQL(CamposFincas, dsArchivos, SchemaType.Mapped, "fincas", 2500)

            ' Same checklist for the fincasmunicipios columns, labelled from codes "CFIN." plus
            ' the column name, with no extra rows.
            dtfincasEnumeraciones = New DataTable("CamposFincas")
            dcCodigoFincas = New DataColumn("CodigoCampo", GetType(String))
            dtfincasEnumeraciones.Columns.Add(dcCodigoFincas)
            CamposUsuario = New DataColumn("Seleccionar", GetType(Boolean))
            dtfincasEnumeraciones.Columns.Add(CamposUsuario)
            dc = New DataColumn("Descripcion", GetType(String))
            dtfincasEnumeraciones.Columns.Add(dc)
            dsArchivos.Tables.Add(dtfincasEnumeraciones)
            For Each camposE In dsArchivos.Tables("fincas").Columns
                ' "Camposfincas" differs in case from the table's name "CamposFincas";
                ' DataTableCollection falls back to a case-insensitive match when only one table
                ' fits, so both names reach the same table.
                drEnums = dsArchivos.Tables("Camposfincas").NewRow
                drEnums("Seleccionar") = False
                drEnums("CodigoCampo") = camposE.ColumnName
                drEnumeracion = LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "codigo='CFIN." & camposE.ColumnName & "'", "", 0, False, True, Nothing)
                If Not (drEnumeracion Is Nothing) Then
                    drEnums("Descripcion") = drEnumeracion("Descripcion")
                Else
                    drEnums("Descripcion") = ""
                End If
                dsArchivos.Tables("CamposFincas").Rows.Add(drEnums)
            Next
            dv2 = New DataView(dsArchivos.Tables("CamposFincas"))
            tsrejCamposFincas.SetDataBinding(dv2, "", True)

            '---RECIBOS---'
            TSFillSchemaMySQL(CamposRecibos, dsArchivos, SchemaType.Mapped, "recibos", 2500)

            ' Same checklist for the recibos columns, labelled from codes "CREC." plus the column
            ' name.
            dtreciboEnumeraciones = New DataTable("CamposRecibos")
            dcCodigoRecibos = New DataColumn("CodigoCampo", GetType(String))
            dtreciboEnumeraciones.Columns.Add(dcCodigoRecibos)
            CamposUsuario = New DataColumn("Seleccionar", GetType(Boolean))
            dtreciboEnumeraciones.Columns.Add(CamposUsuario)
            dc = New DataColumn("Descripcion", GetType(String))
            dtreciboEnumeraciones.Columns.Add(dc)
            dsArchivos.Tables.Add(dtreciboEnumeraciones)
            For Each camposE In dsArchivos.Tables("recibos").Columns
                drEnums = dsArchivos.Tables("CamposRecibos").NewRow
                drEnums("Seleccionar") = False
                drEnums("CodigoCampo") = camposE.ColumnName
                drEnumeracion = LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "codigo='CREC." & camposE.ColumnName & "'", "", 0, False, True, Nothing)
                If Not (drEnumeracion Is Nothing) Then
                    drEnums("Descripcion") = drEnumeracion("Descripcion")
                Else
                    drEnums("Descripcion") = ""
                End If
                dsArchivos.Tables("CamposRecibos").Rows.Add(drEnums)
            Next
            ' Movimientos is added by hand; it is not a column of recibos.
            drEnums = dsArchivos.Tables("CamposRecibos").NewRow
            drEnums("Seleccionar") = False
            drEnums("CodigoCampo") = "Movimientos"
            drEnums("Descripcion") = "Movimientos de Recibos"
            dsArchivos.Tables("CamposRecibos").Rows.Add(drEnums)

            dv3 = New DataView(dsArchivos.Tables("Camposrecibos"))
            tsrejCamposRecibos.SetDataBinding(dv3, "", True)
            ' Load finishes by putting clCab in the S/I state, the state in which FormClosing lets
            ' the form close without asking.
            clCab.Estado = "S/I"
            RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)
            tdEntidades.ErrorImage = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmSelecEntidades_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the connection opened in Load, which the lookup windows registered with clCab
        ' also use.
        bdTaltatecSocios.Dispose()
    End Sub

    ''' <summary>
    ''' Runs before clCab stores a header: idgrupobusqueda is always set to 1, and the three
    ''' checklists are saved into header columns of the same names.
    ''' </summary>
    Private Sub clCab_AntesDeAlmacenarCabecera(ByRef Cancelar As Boolean, ByVal Simulacion As Boolean) Handles clCab.AntesDeAlmacenarCabecera
        clCab.drCabeceraActual("idgrupobusqueda") = 1
        Dim msE As New MemoryStream
        ' WriteXml writes each row as a CamposEntidades element with its CodigoCampo, Seleccionar
        ' and Descripcion values, booleans as "true"/"false". The bytes are turned into a UTF-8
        ' string, which EstadoCambiado parses back in the EXISTE state.
        dsArchivos.Tables("CamposEntidades").WriteXml(msE)
        clCab.drCabeceraActual("CamposEntidades") = System.Text.Encoding.UTF8.GetString(msE.ToArray)

        Dim msF As New MemoryStream
        dsArchivos.Tables("CamposFincas").WriteXml(msF)
        clCab.drCabeceraActual("CamposFincas") = System.Text.Encoding.UTF8.GetString(msF.ToArray)
        Dim msR As New MemoryStream
        dsArchivos.Tables("CamposRecibos").WriteXml(msR)
        clCab.drCabeceraActual("CamposRecibos") = System.Text.Encoding.UTF8.GetString(msR.ToArray)
    End Sub
    ''' <summary>
    ''' SoloLecturaControles(True) is called on every state change before the state-specific work.
    ''' </summary>
    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado
        Try

            SoloLecturaControles(True)
            Select Case clCab.Estado
                Case "S/I"
                    ' S/I empties the attachment list and, if ds holds an entidades table, its
                    ' rows; the tables themselves and their columns are kept.
                    dsArchivos.Tables("Archivos").Rows.Clear()
                    If ds.Tables.Contains("entidades") Then
                        ds.Tables("entidades").Rows.Clear()
                    End If
                ' EXISTE restores the ticks from the three saved XML strings. Each block is
                ' skipped when its column is DBNull or empty; AndAlso keeps the empty-string
                ' comparison from running on DBNull.
                Case "EXISTE"
                    Dim ms As New MemoryStream
                    If Not (clCab.drCabeceraActual("CamposEntidades") Is DBNull.Value) AndAlso clCab.drCabeceraActual("CamposEntidades") <> "" Then
                        Dim ds2 As New DataSet
                        ms = New MemoryStream(System.Text.Encoding.UTF8.GetBytes(clCab.drCabeceraActual("CamposEntidades").ToString))
                        ds2.ReadXml(ms)
                        Dim dr As DataRow
                        ' For each saved row, the live row with the same CodigoCampo gets
                        ' Seleccionar set from the saved text, so "true" in any case becomes True
                        ' and anything else False. A saved field no longer in the schema makes
                        ' Select return an empty array; indexing (0) throws, and the empty Catch
                        ' skips that field. Live rows absent from the XML keep their current
                        ' value.
                        For Each fila In ds2.Tables("CamposEntidades").Rows
                            Try
                                dr = dsArchivos.Tables("CamposEntidades").Select("CodigoCampo='" & fila("CodigoCampo") & "'")(0)
                                dr("Seleccionar") = (fila("Seleccionar").ToString.ToLower = "true")
                            Catch ex As Exception
                            End Try
                        Next
                    End If
                    ' Same restore for estates. Column and table names are written here with
                    ' different casing; DataRow and DataTableCollection lookups both fall back to
                    ' a case-insensitive match.
                    If Not (clCab.drCabeceraActual("Camposfincas") Is DBNull.Value) AndAlso clCab.drCabeceraActual("Camposfincas") <> "" Then
                        Dim ds2 As New DataSet
                        ms = New MemoryStream(System.Text.Encoding.UTF8.GetBytes(clCab.drCabeceraActual("Camposfincas").ToString))
                        ds2.ReadXml(ms)
                        Dim dr As DataRow
                        For Each fila In ds2.Tables("Camposfincas").Rows
                            Try
                                dr = dsArchivos.Tables("Camposfincas").Select("CodigoCampo='" & fila("CodigoCampo") & "'")(0)
                                dr("Seleccionar") = (fila("Seleccionar").ToString.ToLower = "true")
                            Catch ex As Exception
                            End Try
                        Next
                    End If
                    ' Same restore for receipts; the empty-string check and the read use
                    ' "Camposrecibos", which resolves to the CamposRecibos column by the same
                    ' case-insensitive lookup.
                    If Not (clCab.drCabeceraActual("CamposRecibos") Is DBNull.Value) AndAlso clCab.drCabeceraActual("Camposrecibos") <> "" Then
                        Dim ds2 As New DataSet
                        ms = New MemoryStream(System.Text.Encoding.UTF8.GetBytes(clCab.drCabeceraActual("Camposrecibos").ToString))
                        ds2.ReadXml(ms)
                        Dim dr As DataRow
                        For Each fila In ds2.Tables("Camposrecibos").Rows
                            Try
                                dr = dsArchivos.Tables("Camposrecibos").Select("CodigoCampo='" & fila("CodigoCampo") & "'")(0)
                                dr("Seleccionar") = (fila("Seleccionar").ToString.ToLower = "true")
                            Catch ex As Exception
                            End Try
                        Next
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, , "Error")
        End Try
    End Sub
    ''' <summary>
    ''' clCab asks for the lookup windows of one field at a time; the name is upper-cased, so any
    ''' casing from clCab matches these cases.
    ''' </summary>
    Private Sub clCab_InicializaVentanas(Campo As String) Handles clCab.InicializaVentanas
        Select Case Campo.ToUpper
            Case "NUMEROBUSQUEDA"
                ' The search-number lookup is restricted to busquedas rows whose descripcion is
                ' not empty.
                clCab.AnadeVentanas("NUMEROBUSQUEDA", New frmVDDBusquedas, bdTaltatecSocios, "*", "busquedas", "Descripcion", "descripcion<>''", "NumeroBusqueda", False, Nothing)
            Case "LIN:PARAMETROSBUSQUEDA"
                ' Lookups for the parameter lines are tied to the dropdowns tsddCondiciones and
                ' tsddYOOE; YOOE values come from enumeraciones rows of Grupo 'YOOE'.
                clCab.AnadeVentanas("Condidicion", New frmVDDCondiciones, bdTaltatecSocios, "*", "Condiciones", "descripcion", "", "descripcion", False, tsddCondiciones)
                clCab.AnadeVentanas("YOOE", New frmVDDYOOE, bdTaltatecSocios, "*", "enumeraciones", "Descripcion", "Grupo='YOOE'", "Descripcion", False, tsddYOOE)
            Case "N-E:MODELOCE"
                ' Template lookups are limited to one group: the idenumeracion of the
                ' enumeraciones row with Codigo 'GRUPLA.ENT' becomes the filter; for example, an
                ' id of 12 gives "idGrupo=12". ModeloCE and ModeloGC both use GRUPLA.ENT, and
                ' ModeloI uses GRUPLA.INF.
                Dim idNotificacion As Integer = CType(clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Codigo='GRUPLA.ENT'", "", 0, False, True, Nothing)("idenumeracion"), Integer)
                clCab.AnadeVentanas("N-E:ModeloCE", New frmVDDPlantillas2, bdTaltatecSocios, "*", "Plantillas", "Descripcion", "idGrupo=" & idNotificacion.ToString, "Descripcion", False, Nothing)
            Case "N-E:MODELOGC"
                Dim idNotificacion As Integer = CType(clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Codigo='GRUPLA.ENT'", "", 0, False, True, Nothing)("idenumeracion"), Integer)
                clCab.AnadeVentanas("N-E:ModeloGC", New frmVDDPlantillas2, bdTaltatecSocios, "*", "Plantillas", "Descripcion", "idGrupo=" & idNotificacion.ToString, "Descripcion", False, Nothing)
            Case "N-E:MODELOI"
                Dim idNotificacion As Integer = CType(clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "Codigo='GRUPLA.INF'", "", 0, False, True, Nothing)("idenumeracion"), Integer)
                clCab.AnadeVentanas("N-E:ModeloI", New frmVDDPlantillas2, bdTaltatecSocios, "*", "Plantillas", "Descripcion", "idGrupo=" & idNotificacion.ToString, "Descripcion", False, Nothing)
            Case "N-E:CUENTAREMITENTE"
                ' Sender accounts are limited to cuentascorreo rows with Oculto=0.
                clCab.AnadeVentanas("N-E:CuentaRemitente", New frmVDDCuentas, bdTaltatecSocios, "*", "cuentascorreo", "Codigo", "Oculto=0", "Codigo", False, Nothing)
            Case "N-E:ORDENCARTAS"
                ' Both ordering fields draw from the same enumeraciones group, 'ORDEN'.
                clCab.AnadeVentanas("N-E:OrdenCartas", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "Grupo='ORDEN'", "descripcion", False, Nothing)
            Case "N-E:ORDENINFORMES"
                clCab.AnadeVentanas("N-E:OrdenInformes", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "Grupo='ORDEN'", "descripcion", False, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' Reads the NBD entry of the sender's Tag, upper-cased; a failure is reported in a message box
    ''' instead of being passed back to clCab.
    ''' </summary>
    Private Sub clCab_DespuesAsignarValor(ByVal sender As Object) Handles clCab.DespuesAsignarValor
        Dim NBD As String
        Try
            NBD = Ttag(sender.TAG, "NBD").ToUpper
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub TsrejParametros_AntesActualizarColumna(sender As Object, e As C1DataColumn, ByRef ValorAnterior As Object, ByRef Cancelar As Boolean) Handles TsrejParametros.AntesActualizarColumna
    End Sub
    Private Sub TsrejParametros_AntesActualizarFila(sender As Object, ByRef Cancelar As Boolean) Handles TsrejParametros.AntesActualizarFila
    End Sub
    ''' <summary>
    ''' When a parameter line's Condicion changes, its xmlObjeto and Valor are blanked so no value
    ''' entered for the previous condition stays on the line. SoloLecturaControles(True) is then
    ''' called as on a state change.
    ''' </summary>
    Private Sub TsrejParametros_DespuesActualizarColumna(sender As Object, e As C1DataColumn) Handles TsrejParametros.DespuesActualizarColumna
        Try
            Select Case e.DataField.ToUpper
                Case "CONDICION"
                    TsrejParametros.Columns("xmlObjeto").Value = "" : TsrejParametros.Columns("Valor").Value = ""
            End Select
            SoloLecturaControles(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
End Class
