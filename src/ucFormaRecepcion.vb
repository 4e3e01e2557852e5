' User control that, on load, takes session, configuration and connection data from the selection
' form owning its search form, opens a MySQL connection from them and hands it to clCab.
Imports MySql.Data.MySqlClient
Imports tsl5.Par.Menu
Imports tsl5.Datos
Imports tsl5.bbdd
Imports tsl5.cmn
Imports tsl5.xml
Imports ITaltatecSociosNR

Public Class ucFormaRecepcion

    Dim bdTaltatecSocios As New MySqlConnection
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente
    Public WithEvents clCab As cablin.clCabLin
    Friend dt As DataTable

    Private Sub ucFormaRecepcion_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            ' Either cast throws if the control sits in another form; the catch below then shows
            ' the message, leaving the connection unopened and clCab unset.
            Dim f1 As frmVDDValoresBusqueda = CType(Me.FindForm, frmVDDValoresBusqueda)
            Dim f2 As frmSelecEntidades = CType(f1.OwnerControl.FindForm, frmSelecEntidades)

            dsc = f2.dsc
            dcfg = f2.dcfg
            dcn = f2.dcn

            ' Only the first entry of dcn.BasesDatos is read, so that list needs at least one
            ' database.
            bdTaltatecSocios = New MySqlConnection(GeneraConnectionStringMySQL(dcn.BasesDatos.Item(0).Servidor, dcn.BasesDatos.Item(0).DataBase, dcn.BasesDatos.Item(0).Usuario, dcn.BasesDatos.Item(0).Password, dcn.BasesDatos.Item(0).Puerto, 60))
            bdTaltatecSocios.Open()

            clCab = New cablin.clCabLin(Me, "SelecTipInf", bdTaltatecSocios, False, "", "", "", "", 0)
            clCab.Estado = "Introduzca Datos"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error en ucTiposInformacion_Load")
        End Try
    End Sub

    Private Sub ucFormaRecepcion_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' The field starts as an unopened connection, so disposal still works when Load failed
        ' before replacing it.
        bdTaltatecSocios.Dispose()
    End Sub


End Class
