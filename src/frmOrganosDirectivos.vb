' Lets the user edit governing bodies (table organosdirectivos) and their member lines through the
' cablin header/lines controller clCab, which works over one MySQL connection. On load the form
' adds the generic toolbar, opens the connection from the first configured database, builds clCab
' over it and puts it in state "S/I". clCab events then set up lookup windows for the description,
' municipality and entity fields, and clear blank municipality codes before lines are stored. The
' member grid's events fill the entity name once its code is entered and drop a unique constraint
' on RazonSocial from the loaded schema. The connection is disposed when the form closes.
Option Strict Off

Imports cablin.clFuncionesGenericas
Imports tsl5
Imports tsl5.Datos
Imports System.Data.Common
Imports MySql.Data.MySqlClient

Public Class frmOrganosDirectivos
    Inherits cablin.tsFormulario
    Public WithEvents clCab As cablin.clCabLin
    Public tp As TabPage = New TabPage("Órganos Directivos")
    Public Shared sNumeroActuacion As String
    Private WithEvents tlbBarraGenerica As ucBarraGenerica = New ucBarraGenerica
    Dim bdTaltatecSocios As New MySqlConnection
    Public dcfg As DatosConfiguracionCliente
    Public dcn As DatosConexionCliente
    Public dsc As DatosSesionCliente
    Public OtrosParametros As String

    Private Sub frmOrganosDirectivos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Asks for confirmation only when the controller is not in state "S/I". Answering No sets
        ' e.Cancel so the form stays open.
        If clCab.Estado <> "S/I" Then
            e.Cancel = MsgBox("¿Está seguro de salir de la aplicación?", CType(MsgBoxStyle.Exclamation + _
                            MsgBoxStyle.YesNo, MsgBoxStyle), "¡Atención!") = MsgBoxResult.No
        End If
    End Sub

    Private Sub frmOrganosDirectivos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AgregaBarraGenerica(Me, tlbBarraGenerica)
        ' Takes every connection setting from entry 0 of dcn.BasesDatos. The connection must be
        ' open before clCab is built, because clCab is handed this same connection.
        bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
        bdTaltatecSocios.Open()
        clCab = New cablin.clCabLin(Me, "organosdirectivos", bdTaltatecSocios, False, "", "idorgano", "", "AP.ORGANOSDIRECTIVOS", dsc.idUsuario)
        clCab.Estado = "S/I"
        RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)
    End Sub

    Private Sub frmOrganosDirectivos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    Private Sub clCab_AntesDeAlmacenarLineas(ByRef Tabla As System.Data.DataTable, ByVal Simulacion As Boolean) Handles clCab.AntesDeAlmacenarLineas
        If Tabla.TableName.ToUpper = "MIEMBROSORGANOS" Then
            Dim Fila As DataRow
            ' An empty filter and sort with DataViewRowState.CurrentRows returns every current
            ' row, whether added, modified or unchanged, so each line is checked despite the
            ' variable's name.
            Dim FilasBorradas() As DataRow = Tabla.Select("", "", DataViewRowState.CurrentRows)
            For Each Fila In FilasBorradas
                ' A code that is empty or only whitespace becomes DBNull, so NULL is stored
                ' instead of an empty string.
                If Fila("CodigoMunicipio").ToString.Trim = "" Then Fila("CodigoMunicipio") = DBNull.Value
            Next
        End If
    End Sub

    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado
        Try
            Select Case clCab.Estado
                Case "EXISTE"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub clCab_InicializaVentanas(ByVal Campo As String) Handles clCab.InicializaVentanas
        ' Campo is upper-cased before matching. The "LIN:" entry sets up two lookups, one for each
        ' of two fields of the member lines.
        Select Case Campo.ToUpper
            Case "DESCRIPCION"
                clCab.AnadeVentanas("Descripcion", New frmVDDOrganosDirectivos, bdTaltatecSocios, "*", "OrganosDirectivos", "Descripcion", "", "Descripcion", False, Nothing)
            Case "LIN:MIEMBROSORGANOS"
                ' The municipality lookup joins provinces with an inner join and counties with a
                ' left join. Because of this, a municipality with no county still appears in the
                ' list.
                clCab.AnadeVentanas("PoblacionOrgano", New frmVDDPoblaciones2, bdTaltatecSocios, "municipios.*, provincias.*, comarcas.*", "municipios inner join provincias on provincias.CodigoProvincia=municipios.CodigoProvincia left join comarcas on comarcas.CodigoComarca=municipios.CodigoComarca", "Municipios.Nombre,Provincias.Nombre", "", "", False, tsddPoblacionOrgano)
                clCab.AnadeVentanas("CodigoEntidad", New frmVDDSocios, bdTaltatecSocios, "*", "Entidades", "RazonSocial", "", "CodigoEntidad", False, tsddEntidad)
        End Select
    End Sub

    Private Sub TsrejCompuestoPor_DespuesActualizarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn) Handles TsrejCompuestoPor.DespuesActualizarColumna
        Select Case e.DataField.ToUpper
            Case "CODIGOENTIDAD"
                If TsrejCompuestoPor.Columns("CodigoEntidad").Text <> "" Then
                    ' Backslashes and single quotes in the code are doubled before it goes into
                    ' the filter string. This keeps a quote from ending the literal early. For
                    ' example, O'B becomes O''B.
                    Dim Fila As DataRow = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "entidades", "CodigoEntidad='" & TsrejCompuestoPor.Columns("CodigoEntidad").Text.Replace("\", "\\").Replace("'", "''") & "'", "", 0, False, True, Nothing)
                    ' Copies the entity's RazonSocial into the grid row, so the name shows beside
                    ' the code entered.
                    TsrejCompuestoPor.Columns("RazonSocial").Text = Fila("RazonSocial").ToString
                End If
        End Select
    End Sub

    Private Sub TsrejCompuestoPor_DespuesFillSchema(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Datos As System.Data.DataSet) Handles TsrejCompuestoPor.DespuesFillSchema
        ' Walks backwards because each removal shifts the indexes of the constraints that follow
        ' it.
        For i As Integer = Datos.Tables("miembrosorganos").Constraints.Count - 1 To 0 Step -1
            If Datos.Tables("miembrosorganos").Constraints.Item(i).GetType Is GetType(UniqueConstraint) Then
                Dim cons As UniqueConstraint = CType(Datos.Tables("miembrosorganos").Constraints.Item(i), UniqueConstraint)
                ' Only the first column of each unique constraint is compared, so a constraint
                ' that starts with RazonSocial is removed.
                If cons.Columns(0).ColumnName.ToUpper = "RAZONSOCIAL" Then
                    Datos.Tables("miembrosorganos").Constraints.Remove(Datos.Tables("miembrosorganos").Constraints.Item(i).ConstraintName)
                End If
            End If
        Next
    End Sub

End Class
