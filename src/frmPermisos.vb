' Edits permission records and the authorizations that grant them to users or groups, through a
' clCabLin object that works over a MySQL connection. Load opens the connection from the first
' database in dcn, creates clCab with the "AP.PERMISOS" key and the session user id, and makes the
' five permission columns of the authorizations table Booleans that default to False. clCab raises
' events that this form handles: a state change fills the display-only Nombre column, and field
' initialisation attaches the lookup windows. The toolbar export writes group and user
' authorizations to two worksheets, and closing the form disposes the connection.
Imports cablin
Imports cablin.clFuncionesGenericas
Imports tsl5
Imports MySql.Data.MySqlClient
Imports BBDDTaltatecSocios


Public Class frmPermisos
    Inherits tsFormulario

    ''' <summary>
    ''' Load replaces this instance with a connection built from dcn, and FormClosed disposes
    ''' whichever instance the field holds at that time.
    ''' </summary>
    Dim bdTaltatecSocios As New MySqlConnection
    Public dcfg As Datos.DatosConfiguracionCliente
    ''' <summary>
    ''' Must be assigned before the form loads, because Load reads server, database, user, password
    ''' and port from BasesDatos(0).
    ''' </summary>
    Public dcn As Datos.DatosConexionCliente
    Public dsc As Datos.DatosSesionCliente
    Public OtrosParametros As String

    Public tp As New TabPage("Permisos")
    Shared sNumeroActuacion As String

    Public WithEvents clCab As cablin.clCabLin
    Private Sub frm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing asks for confirmation in every state except "S/I", and answering No sets
        ' e.Cancel so the form stays open.
        If clCab.Estado <> "S/I" Then
            e.Cancel = MsgBox("¿Está seguro de salir de la aplicación?", vbYesNo Or vbQuestion Or vbCritical, "¡Atención!") = vbNo
        End If
    End Sub

    Private Sub frm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    Private WithEvents tlbBarraGenerica As ucBarraGenerica = New ucBarraGenerica()

    Private Sub frmPermisos_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        cablin.clFuncionesGenericas.AgregaBarraGenerica(Me, tlbBarraGenerica)

        bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
        bdTaltatecSocios.Open()

        ' The connection must already be open here, because clCab receives it and the next lines
        ' expect its dataset to contain the autorizaciones table.
        clCab = New clCabLin(Me, "Permisos", bdTaltatecSocios, , , , , "AP.PERMISOS", dsc.idUsuario)

        ' A DataColumn's DataType can only change while its table holds no rows, so these type
        ' changes must run before any record is loaded.
        clCab.dsDatos.Tables("autorizaciones").Columns("PermitirConsultas").DataType = GetType(Boolean)
        clCab.dsDatos.Tables("autorizaciones").Columns("PermitirModificaciones").DataType = GetType(Boolean)
        clCab.dsDatos.Tables("autorizaciones").Columns("PermitirNuevos").DataType = GetType(Boolean)
        clCab.dsDatos.Tables("autorizaciones").Columns("PermitirEliminaciones").DataType = GetType(Boolean)
        clCab.dsDatos.Tables("autorizaciones").Columns("OtrosPermisos").DataType = GetType(Boolean)

        clCab.dsDatos.Tables("autorizaciones").Columns("PermitirConsultas").DefaultValue = False
        clCab.dsDatos.Tables("autorizaciones").Columns("PermitirModificaciones").DefaultValue = False
        clCab.dsDatos.Tables("autorizaciones").Columns("PermitirNuevos").DefaultValue = False
        clCab.dsDatos.Tables("autorizaciones").Columns("PermitirEliminaciones").DefaultValue = False
        clCab.dsDatos.Tables("autorizaciones").Columns("OtrosPermisos").DefaultValue = False
        ' Load sets this state last, so a freshly opened form closes without a confirmation
        ' prompt.
        clCab.Estado = "S/I"

        tlbBarraGenerica.tlbExportarAExcel.Visible = True

        RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)

    End Sub

    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado
        Try
            tlbBarraGenerica.tlbExportarAExcel.Enabled = True
            Select Case clCab.Estado
                Case "EXISTE"
                    ' In state EXISTE each authorization row gets its Nombre from usuarios.Nombre
                    ' when Tipo is USUARIO, or from gruposusuarios.Descripcion when Tipo is GRUPO.
                    ' Rows with any other Tipo keep Nombre empty, and any exception stops the loop
                    ' and is shown in a message box.
                    For Each dr In clCab.dsDatos.Tables("Autorizaciones").Rows
                        Select Case dr.Item("Tipo")

                            Case "USUARIO"
                                Dim Fila = tsl5.bbdd.ObtienePrimeraFilaMysql(clCab.bdConexion, "select * from usuarios where idUsuarios=?", dr.Item("idUsuarioOGrupo"))
                                dr.Item("Nombre") = Fila.Item("Nombre")

                            Case "GRUPO"
                                Dim Fila = tsl5.bbdd.ObtienePrimeraFilaMysql(clCab.bdConexion, "select * from gruposusuarios where idGrupo=?", dr.Item("idUsuarioOGrupo"))
                                dr.Item("Nombre") = Fila.Item("Descripcion")

                        End Select
                    Next


                Case "NUEVO"

                Case "S/I"

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly, "Error")
        End Try
    End Sub

    Private Sub clCab_InicializaVentanas(ByVal Campo As String) Handles clCab.InicializaVentanas
        Select Case Campo.ToUpper
            Case "CODIGOPERMISO"
                ' Links the CODIGOPERMISO field to a lookup over Permisos that shows Descripcion
                ' and is keyed by Codigo.
                clCab.AnadeVentanas("CODIGOPERMISO", New frmVDDPermisos(), bdTaltatecSocios, , "Permisos", "Descripcion",, "Codigo")
            Case "LIN:AUTORIZACIONES"
                ' Both grid columns open the same enumerations lookup, filtered to group TIPAUT
                ' and tied to tsddTipoPermiso.
                clCab.AnadeVentanas("TipoPermiso", New frmVDDEnumeraciones, bdTaltatecSocios, , "enumeraciones", "Descripcion", "Grupo='TIPAUT'", "descripcion", , tsddTipoPermiso)
                clCab.AnadeVentanas("Nombre", New frmVDDEnumeraciones, bdTaltatecSocios, , "enumeraciones", "Descripcion", "Grupo='TIPAUT'", "descripcion", , tsddTipoPermiso)
        End Select
    End Sub

    Private Sub clCab_DespuesAsignarValor(ByVal sender As Object) Handles clCab.DespuesAsignarValor
        Try
            Dim sIND = cablin.clFuncionesGenericas.Ttag(sender.TAG, "NBD").ToUpper
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TsrejParametros_DespuesActualizarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn) Handles TsrejAutorizaciones.DespuesActualizarColumna
        Select Case e.DataField.ToUpper
            Case "TIPO"
                ' Changing Tipo clears Nombre, because a name chosen for a user would not be valid
                ' for a group, and the reverse is also true.
                TsrejAutorizaciones.Columns("Nombre").Text = ""

        End Select
    End Sub

    Private Sub TsrejAutorizaciones_DespuesFillSchema(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Datos As System.Data.DataSet) Handles TsrejAutorizaciones.DespuesFillSchema
        ' Nombre is not a database column; adding it after the schema is filled lets the grid show
        ' it, and EstadoCambiado fills it in.
        Datos.Tables("Autorizaciones").Columns.Add("Nombre", GetType(String))
    End Sub


    Private Sub tlbBarraGenerica_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbBarraGenerica.ButtonClick

        Try
            Select Case e.Button.Name.ToUpper
                Case "TLBEXPORTARAEXCEL"
                    Dim wb As New ClosedXML.Excel.XLWorkbook
                    Dim ds As New System.Data.DataSet
                    ' Constraints are relaxed and the name columns are marked non-unique because
                    ' many authorizations can share one group or user name.
                    ds.EnforceConstraints = False
                    Dim d1 = LeeRegistrosSQLMySQL(bdTaltatecSocios, "SELECT CodigoPermiso, Descripcion as Grupo, PermitirConsultas, PermitirNuevos, PermitirModificaciones, PermitirEliminaciones, otrospermisos FROM asajasocios.autorizaciones inner join gruposusuarios on gruposusuarios.idGrupo=idUsuarioOGrupo where Tipo='GRUPO';", True)
                    d1.Columns.Item("Grupo").Unique = False
                    d1.TableName = "Grupos"
                    ds.Tables.Add(d1.Copy)

                    Dim d2 = LeeRegistrosSQLMySQL(bdTaltatecSocios, "SELECT CodigoPermiso, Nombre as Usuario, PermitirConsultas, PermitirNuevos, PermitirModificaciones, PermitirEliminaciones, otrospermisos FROM asajasocios.autorizaciones inner join usuarios on usuarios.idUsuarios=idUsuarioOGrupo where Tipo='USUARIO';", True)
                    d2.TableName = "Usuarios"
                    d2.Columns.Item("Usuario").Unique = False
                    ds.Tables.Add(d2.Copy)
                    ' ClosedXML creates one worksheet for each table, named after the tables, so
                    ' the file has the sheets Grupos and Usuarios.
                    wb.AddWorksheet(ds)

                    ExportarAExcel(wb, , dcn, dsc)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "Error")
        End Try
    End Sub

End Class
