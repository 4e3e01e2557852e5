' Runs a location filter with four radio buttons: any place, municipality, county or province.
' Each handler clears and locks the pickers and text boxes of the other levels, so at most one
' level stays editable. On load it takes session, configuration and connection data from the
' hosting forms, opens a MySQL connection and registers three lookup windows on a clCabLin helper
' that share it. The connection is disposed with the control.
Imports cablin.ModuloMySQL
Imports C1.Win.C1TrueDBGrid
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports cablin.ModGeneral
Public Class ucORGANOSDIRECTIVOS
    ''' <summary>
    ''' Opened in Load and passed to clCab and every lookup window, so it must stay open while they
    ''' are used. Disposed in the Disposed handler.
    ''' </summary>
    Dim bdTaltatecSocios As New MySqlConnection
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente
    Public WithEvents clCab As cablin.clCabLin
    Friend dtOrganos As DataTable
    ''' <summary>
    ''' Acts only when this button becomes checked. It clears and locks all three levels, because no
    ''' location applies.
    ''' </summary>
    Private Sub rbCualquierMunicipio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCualquierMunicipio.CheckedChanged
        If rbCualquierMunicipio.Checked Then
            Me.tsddMunicipio.Value = ""
            Me.tsddComarca.Value = ""
            Me.tsddProvincia.Value = ""
            Me.tbMunicipio.Text = ""
            Me.tbComarca.Text = ""
            Me.tbProvincia.Text = ""
            Me.tsddMunicipio.ReadOnly = True
            Me.tsddProvincia.ReadOnly = True
            Me.tsddComarca.ReadOnly = True

            Me.cbMunicipio.Enabled = False
            Me.cbProvincia.Enabled = False
            Me.cbComarca.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The If block runs only on selection, but the last two statements also run on deselection.
    ''' When the municipality button is then picked, this handler sees Checked = False and locks the
    ''' county picker and button again.
    ''' </summary>
    Private Sub rbComarca_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbComarca.CheckedChanged
        If rbComarca.Checked Then
            Me.tsddMunicipio.Value = ""
            Me.tsddProvincia.Value = ""
            Me.tbMunicipio.Text = ""
            Me.tbProvincia.Text = ""
            Me.tsddMunicipio.ReadOnly = True
            Me.tsddProvincia.ReadOnly = True

            Me.cbMunicipio.Enabled = False
            Me.cbProvincia.Enabled = False
        End If
        Me.tsddComarca.ReadOnly = Not rbComarca.Checked

        Me.cbComarca.Enabled = rbComarca.Checked

    End Sub
    ''' <summary>
    ''' Same pattern as the county handler, with the municipality level left editable.
    ''' </summary>
    Private Sub rbMunicipio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMunicipio.CheckedChanged
        If rbMunicipio.Checked Then
            Me.tsddComarca.Value = ""
            Me.tsddProvincia.Value = ""
            Me.tbComarca.Text = ""
            Me.tbProvincia.Text = ""
            Me.tsddComarca.ReadOnly = True
            Me.tsddProvincia.ReadOnly = True

            Me.cbProvincia.Enabled = False
            Me.cbComarca.Enabled = False
        End If
        Me.tsddMunicipio.ReadOnly = Not rbMunicipio.Checked

        Me.cbMunicipio.Enabled = rbMunicipio.Checked

    End Sub

    ''' <summary>
    ''' Same pattern, with the province level left editable.
    ''' </summary>
    Private Sub rbProvincia_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbProvincia.CheckedChanged
        If rbProvincia.Checked Then
            Me.tsddMunicipio.Value = ""
            Me.tsddComarca.Value = ""
            Me.tbMunicipio.Text = ""
            Me.tbComarca.Text = ""
            Me.tsddMunicipio.ReadOnly = True
            Me.tsddComarca.ReadOnly = True

            Me.cbMunicipio.Enabled = False
            Me.cbComarca.Enabled = False
        End If
        Me.tsddProvincia.ReadOnly = Not rbProvincia.Checked

        Me.cbProvincia.Enabled = rbProvincia.Checked

    End Sub


    Private Sub ucORGANOSDIRECTIVOS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Needs this control hosted in a frmVDDValoresBusqueda whose OwnerControl sits on a
            ' frmSelecEntidades. Any other host fails here and lands in the Catch.
            Dim frm As frmVDDValoresBusqueda = Me.FindForm
            Dim frp As frmSelecEntidades = frm.OwnerControl.FindForm
            Me.dsc = frp.dsc
            Me.dcfg = frp.dcfg
            Me.dcn = frp.dcn

            ' Always uses the first database entry of the connection data.
            Me.bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(Me.dcn.BasesDatos(0).Servidor, Me.dcn.BasesDatos(0).DataBase, Me.dcn.BasesDatos(0).Usuario, Me.dcn.BasesDatos(0).Password, Me.dcn.BasesDatos(0).Puerto, 60))
            Me.bdTaltatecSocios.Open()

            ' Built after Open so the helper gets a live connection.
            Me.clCab = New cablin.clCabLin(Me, "SelecOrgano", Me.bdTaltatecSocios, False, "", "", "", "", 0L)
            ' Municipalities use an inner join to provinces but a left join to counties. A
            ' municipality without a county still appears, with an empty county column.
            Me.clCab.AnadeVentanas("N-E:Poblacion", New frmVDDPoblaciones, Me.bdTaltatecSocios, "municipios.*, provincias.Nombre as Provincia, comarcas.Nombre as Comarca", "municipios inner join provincias on provincias.CodigoProvincia=municipios.CodigoProvincia left join comarcas on comarcas.CodigoComarca=municipios.CodigoComarca", "municipios.Nombre, Provincia", "", "", False, Nothing)
            Me.clCab.AnadeVentanas("N-E:Comarca", New frmVDDComarcas, Me.bdTaltatecSocios, "comarcas.*, Provincias.Nombre as Provincia", "comarcas inner join Provincias on Provincias.CodigoProvincia=comarcas.CodigoProvincia", "comarcas.Nombre, provincias.Nombre", "", "", False, Nothing)
            Me.clCab.AnadeVentanas("N-E:Provincia", New frmVDDProvincias, Me.bdTaltatecSocios, "*", "Provincias", "Nombre", "", "", False, Nothing)

            Me.clCab.Estado = "Introduzca Datos"
        Catch ex As Exception
            ' Any setup failure is only shown to the user. The control then stays without a helper
            ' and possibly without an open connection.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error en ucOrganosDirectivos_Load")
        End Try
    End Sub

    Private Sub ucORGANOSDIRECTIVOS_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        bdTaltatecSocios.Dispose()
    End Sub

End Class
