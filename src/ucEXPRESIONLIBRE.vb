''' <summary>
''' When loaded, the control takes the session, configuration and connection data from the
''' entity-selection form that owns its hosting search-values form. It opens a MySQL connection to
''' the first listed database and passes it to a new clCabLin under the key "ExpLibre". Disposing
''' the control disposes that connection.
''' </summary>
Public Class ucEXPRESIONLIBRE

    Dim bdTaltatecSocios As New MySql.Data.MySqlClient.MySqlConnection()


    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente

    Public WithEvents clCab As cablin.clCabLin

    Friend dtTipInf As DataTable

    Private Sub ucEXPRESIONLIBRE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' If the control is hosted by any other form, this cast or the member access that
            ' follows throws, and the Catch reports it with clCab left unset.
            Dim ctlpe As frmVDDValoresBusqueda = CType(Me.FindForm, frmVDDValoresBusqueda)
            Dim frmSelecPers As frmSelecEntidades = CType(ctlpe.OwnerControl.FindForm, frmSelecEntidades)

            dsc = frmSelecPers.dsc
            dcfg = frmSelecPers.dcfg
            dcn = frmSelecPers.dcn
            ' Only BasesDatos(0) is used; this replaces the unconfigured connection created by the
            ' field initializer.
            bdTaltatecSocios = New MySql.Data.MySqlClient.MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()
            clCab = New cablin.clCabLin(Me, "ExpLibre", bdTaltatecSocios, False, "", "", "", "", 0L)
            clCab.Estado = "Introduzca Expresion"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error en ucEXPRESIONLIBRE_Load")

        End Try
    End Sub

    Private Sub ucEXPRESIONLIBRE_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' The field initializer guarantees an object here even when Load failed before opening.
        bdTaltatecSocios.Dispose()
    End Sub


End Class
