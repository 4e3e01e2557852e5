''' <summary>
''' On load, the control walks from its hosting search-values form to the owner entity-selection
''' form and copies that form's session, configuration and connection data. It then opens a MySQL
''' connection built from the first database entry and hands it to a clCabLin keyed "SelecTipInf".
''' The connection is disposed together with the control.
''' </summary>
Public Class ucFECHAS

    Dim bdTaltatecSocios As New MySql.Data.MySqlClient.MySqlConnection()



    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente

    Public WithEvents clCab As cablin.clCabLin


    Private Sub ucFECHAS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Any other host form makes this cast or the next member access throw, and the Catch
            ' shows the message.
            Dim ctlpe As frmVDDValoresBusqueda = CType(Me.FindForm, frmVDDValoresBusqueda)
            Dim frmSelecPers As frmSelecEntidades = CType(ctlpe.OwnerControl.FindForm, frmSelecEntidades)
            dsc = frmSelecPers.dsc
            dcfg = frmSelecPers.dcfg
            dcn = frmSelecPers.dcn
            ' The last argument, 60, goes into the generated connection string along with the
            ' first database's server, name, user, password and port.
            bdTaltatecSocios = New MySql.Data.MySqlClient.MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()
            ' clCab is created only after Open succeeds, so a failed connection leaves it Nothing.
            clCab = New cablin.clCabLin(Me, "SelecTipInf", bdTaltatecSocios, False, "", "", "", "", 0L)
            clCab.Estado = "Introduzca Datos"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error en ucFECHAS_Load")

        End Try
    End Sub

    Private Sub ucFECHAS_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        bdTaltatecSocios.Dispose()
    End Sub


End Class
