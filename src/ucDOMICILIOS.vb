' Lets the user narrow a search to a comarca, a municipio or a provincia, with the three radio
' buttons deciding which lookup can be edited. On load the control takes session, configuration
' and connection data from the selection form behind its hosting value-search form. It then opens
' a MySQL connection and registers one lookup window per place type with clCab. The connection
' lives as long as the control and is released when the control is disposed.
Imports tsl5.Datos
Public Class ucDOMICILIOS
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Starts as an unopened connection, so the Disposed handler has an object to dispose even if
    ''' Load fails before replacing it.
    ''' </summary>
    Dim bdTaltatecSocios As New MySql.Data.MySqlClient.MySqlConnection
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente
    Public WithEvents clCab As cablin.clCabLin

#Region "Funciones de UI"
    ''' <summary>
    ''' CheckedChanged fires for both the button being cleared and the one being checked. Only the
    ''' checked one clears and locks the other two lookups. The last two lines run either way, so
    ''' each handler updates only its own lookup. Switching Municipio to Provincia locks the
    ''' municipio lookup, clears municipio and comarca, then unlocks provincia.
    ''' </summary>
    Private Sub rbComarca_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbComarca.CheckedChanged
        If rbComarca.Checked = True Then
            tsddMunicipio.Value = ""
            tsddProvincia.Value = ""
            tbMunicipio.Text = ""
            tbProvincia.Text = ""
            tsddMunicipio.ReadOnly = True
            tsddProvincia.ReadOnly = True
            cbMunicipio.Enabled = False
            cbProvincia.Enabled = False
        End If
        tsddComarca.ReadOnly = Not rbComarca.Checked
        cbComarca.Enabled = rbComarca.Checked
    End Sub

    Private Sub rbMunicipio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMunicipio.CheckedChanged
        If rbMunicipio.Checked = True Then
            tsddComarca.Value = ""
            tsddProvincia.Value = ""
            tbComarca.Text = ""
            tbProvincia.Text = ""
            tsddComarca.ReadOnly = True
            tsddProvincia.ReadOnly = True
            cbProvincia.Enabled = False
            cbComarca.Enabled = False
        End If
        tsddMunicipio.ReadOnly = Not rbMunicipio.Checked
        cbMunicipio.Enabled = rbMunicipio.Checked
    End Sub


    Private Sub rbProvincia_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbProvincia.CheckedChanged
        If rbProvincia.Checked = True Then
            tsddMunicipio.Value = ""
            tsddComarca.Value = ""
            tbMunicipio.Text = ""
            tbComarca.Text = ""
            tsddMunicipio.ReadOnly = True
            tsddComarca.ReadOnly = True
            cbMunicipio.Enabled = False
            cbComarca.Enabled = False
        End If

        tsddProvincia.ReadOnly = Not rbProvincia.Checked
        cbProvincia.Enabled = rbProvincia.Checked
    End Sub
#End Region

    Private Sub ucDOMICILIOS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Needs this control to sit on a frmVDDValoresBusqueda whose OwnerControl is on a
            ' frmSelecEntidades. Any other host throws, and the Catch below handles it.
            Dim frmVDD As frmVDDValoresBusqueda = Me.FindForm
            Dim frm As frmSelecEntidades = frmVDD.OwnerControl.FindForm
            dsc = frm.dsc
            dcfg = frm.dcfg
            dcn = frm.dcn

            ' Only the first BasesDatos entry is used.
            bdTaltatecSocios = New MySql.Data.MySqlClient.MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()

            ' Created after Open, because the windows registered next share this open connection.
            clCab = New cablin.clCabLin(Me, "SelecDomicilio", bdTaltatecSocios, False, "", "", "", "", 0L)

            clCab.AnadeVentanas("N-E:Poblacion", New frmVDDPoblaciones, bdTaltatecSocios, "municipios.*, provincias.Nombre as Provincia, comarcas.Nombre as Comarca", _
                                                 "municipios inner join provincias on provincias.CodigoProvincia=municipios.CodigoProvincia left join comarcas on comarcas.CodigoComarca=municipios.CodigoComarca", _
                                                 "municipios.Nombre, Provincia", "", "", False, Nothing)
            clCab.AnadeVentanas("N-E:Comarca", New frmVDDComarcas, bdTaltatecSocios, "comarcas.*, Provincias.Nombre as Provincia", _
                                 "comarcas inner join Provincias on Provincias.CodigoProvincia=comarcas.CodigoProvincia", _
                                 "comarcas.Nombre, provincias.Nombre", "", "", False, Nothing)
            ' Provinces need no join and return every column.
            clCab.AnadeVentanas("N-E:Provincia", New frmVDDProvincias, bdTaltatecSocios, "*", _
                                "Provincias", "Nombre", "", "", False, Nothing)

            ' Set only after all three windows are registered.
            clCab.Estado = "Introduzca Datos"
        Catch ex As Exception
            ' Failures are reported and not rethrown, so the control stays shown with whatever
            ' setup finished.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error en ucDOMICILIOS_Load")
        End Try
    End Sub

    Private Sub ucDOMICILIOS_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Disposes either the opened connection or the initial unopened one.
        bdTaltatecSocios.Dispose()
    End Sub
End Class
