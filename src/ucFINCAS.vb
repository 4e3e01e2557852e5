' Provides the location and area filters for selecting farms, hosted inside a
' frmVDDValoresBusqueda whose owner control sits on a frmSelecEntidades. On load it copies that
' form's configuration, connection and session data, opens a MySQL connection and registers three
' lookup windows (population, comarca, province) on a clCabLin bound to this control. Radio
' buttons pick one location filter and clear and lock the others. Each check box unlocks an
' operator and a value field, and rbSinFincas disables, unchecks and zeroes all seven of them. The
' connection lives as long as the control and is disposed in the Disposed handler.
Imports System.Data.Common
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports tsl5
Imports tsl5.Datos
Imports BBDDTaltatecSocios
Public Class ucFINCAS
    ''' <summary>
    ''' Starts as an unopened connection, so the Disposed handler has an object to dispose even if
    ''' Load fails before replacing it.
    ''' </summary>
    Dim bdTaltatecSocios As New MySqlConnection

    ''' <summary>
    ''' Copied from the owning selection form in Load. They stay Nothing if Load fails before that
    ''' point.
    ''' </summary>
    Public dcfg As DatosConfiguracionCliente
    Public dcn As DatosConexionCliente
    Public dsc As DatosSesionCliente

    Public WithEvents clCab As cablin.clCabLin

#Region "Gestión de vistas"

    ''' <summary>
    ''' CheckedChanged fires both when this button gains the check and when it loses it. The If
    ''' block runs only on gaining it, clearing and locking the municipio and provincia inputs. The
    ''' two lines after it run in both cases, so losing the check locks the comarca input again.
    ''' </summary>
    Private Sub rbComarca_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbComarca.CheckedChanged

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

    ''' <summary>
    ''' Mirrors rbComarca: selecting it clears and locks the comarca and provincia inputs, and its
    ''' own input is unlocked only while it stays checked.
    ''' </summary>
    Private Sub rbMunicipio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMunicipio.CheckedChanged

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

    ''' <summary>
    ''' Same pattern as the other two, with provincia as the active input.
    ''' </summary>
    Private Sub rbProvincia_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbProvincia.CheckedChanged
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

#Region "Carga Inicial"
    Private Sub ucFINCAS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            'parametros de acceso
            Dim frmV As frmVDDValoresBusqueda
            Dim frm As frmSelecEntidades

            ' Both assignments are implicit casts. If the control is hosted anywhere else, the
            ' cast or the Nothing reference throws, and the Catch below reports it.
            frmV = Me.FindForm
            frm = frmV.OwnerControl.FindForm

            dsc = frm.dsc
            dcfg = frm.dcfg
            dcn = frm.dcn

            ' Only the first entry in BasesDatos supplies the server settings. The connection must
            ' be open before clCab is built, because the same connection is passed to it and to
            ' every lookup window.
            bdTaltatecSocios = New MySqlConnection(bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()

            clCab = New cablin.clCabLin(Me, "SelecFinca", bdTaltatecSocios, False, "", "", "", "", 0L)
            ' The string arguments are SQL fragments: a column list, a FROM clause and an
            ' ordering. The inner join drops municipios whose province has no row. The left join
            ' keeps municipios without a comarca, with Comarca returned as NULL.
            clCab.AnadeVentanas("N-E:Poblacion", New frmVDDPoblaciones, bdTaltatecSocios, "municipios.*, provincias.Nombre as Provincia, comarcas.Nombre as Comarca", "municipios inner join provincias on provincias.CodigoProvincia=municipios.CodigoProvincia left join comarcas on comarcas.CodigoComarca=municipios.CodigoComarca", "municipios.Nombre, Provincia", "", "", False, Nothing)
            clCab.AnadeVentanas("N-E:Comarca", New frmVDDComarcas, bdTaltatecSocios, "comarcas.*, Provincias.Nombre as Provincia", "comarcas inner join Provincias on Provincias.CodigoProvincia=comarcas.CodigoProvincia", "comarcas.Nombre, provincias.Nombre", "", "", False, Nothing)
            clCab.AnadeVentanas("N-E:Provincia", New frmVDDProvincias, bdTaltatecSocios, "*", "Provincias", "Nombre", "", "", False, Nothing)


            ' Set only after all lookup windows are registered.
            clCab.Estado = "Introduzca Datos"

        Catch ex As Exception
            ' The error is shown but not rethrown, so the control stays visible and any step after
            ' the failure, such as creating clCab, is left undone.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error en ucFINCAS_Load")
        End Try
    End Sub

    Private Sub ucFINCAS_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Releases the connection opened in Load, or the unopened initial one if Load never
        ' replaced it.
        bdTaltatecSocios.Dispose()
    End Sub
#End Region

#Region "Checked Changed"

    ''' <summary>
    ''' Clears and locks all three location inputs. With no Else branch, unchecking it unlocks
    ''' nothing itself. The newly checked radio button's own handler unlocks its input.
    ''' </summary>
    Private Sub rbCualquierMunicipio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCualquierMunicipio.CheckedChanged
        If rbCualquierMunicipio.Checked = True Then
            tsddMunicipio.Value = ""
            tsddComarca.Value = ""
            tsddProvincia.Value = ""
            tbMunicipio.Text = ""
            tbComarca.Text = ""
            tbProvincia.Text = ""
            tsddMunicipio.ReadOnly = True
            tsddComarca.ReadOnly = True
            tsddProvincia.ReadOnly = True
            cbProvincia.Enabled = False
            cbComarca.Enabled = False
            cbMunicipio.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each cgH check box follows this pattern: checked enables its operator dropdown and makes its
    ''' value editable, unchecked reverses that. Unchecking does not reset the value; only
    ''' rbSinFincas zeroes it.
    ''' </summary>
    Private Sub cgHDeh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cgHDeh.CheckedChanged
        If cgHDeh.Checked = True Then
            tsddOperDeh.Enabled = True
            HasDeh.ReadOnly = False
        Else
            tsddOperDeh.Enabled = False
            HasDeh.ReadOnly = True
        End If
    End Sub

    Private Sub cgHExtReg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cgHExtReg.CheckedChanged
        If cgHExtReg.Checked = True Then
            tsddOperExtReg.Enabled = True
            HasExtReg.ReadOnly = False
        Else
            tsddOperExtReg.Enabled = False
            HasExtReg.ReadOnly = True
        End If
    End Sub

    Private Sub cgHExtSec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cgHExtSec.CheckedChanged
        If cgHExtSec.Checked = True Then
            tsddOperExtSec.Enabled = True
            HasExtSec.ReadOnly = False
        Else
            tsddOperExtSec.Enabled = False
            HasExtSec.ReadOnly = True
        End If
    End Sub

    Private Sub cgHFruReg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cgHFruReg.CheckedChanged
        If cgHFruReg.Checked = True Then
            tsddOperFruReg.Enabled = True
            HasFruReg.ReadOnly = False
        Else
            tsddOperFruReg.Enabled = False
            HasFruReg.ReadOnly = True
        End If
    End Sub

    Private Sub cgHOliSec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cgHOliSec.CheckedChanged

        If cgHOliSec.Checked = True Then
            tsddOperOliSec.Enabled = True
            HasOliSec.ReadOnly = False
        Else
            tsddOperOliSec.Enabled = False
            HasOliSec.ReadOnly = True
        End If

    End Sub

    Private Sub cgHOliReg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cgHOliReg.CheckedChanged
        If cgHOliReg.Checked = True Then
            tsddOperOliReg.Enabled = True
            HasOliReg.ReadOnly = False
        Else
            tsddOperOliReg.Enabled = False
            HasOliReg.ReadOnly = True
        End If
    End Sub

    Private Sub cgHTotal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cgHTotal.CheckedChanged
        If cgHTotal.Checked = True Then
            tsddOperTotalHas.Enabled = True
            HasTotal.ReadOnly = False
        Else
            tsddOperTotalHas.Enabled = False
            HasTotal.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' When checked, each of the seven filter groups is disabled, unchecked, locked and set to 0.
    ''' </summary>
    Private Sub rbSinFincas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSinFincas.CheckedChanged
        If rbSinFincas.Checked = True Then
            cgHExtReg.Enabled = False
            ' Setting Checked to False also raises that check box's own handler, which locks the
            ' same two controls.
            cgHExtReg.Checked = False
            tsddOperExtReg.Enabled = False
            HasExtReg.ReadOnly = True
            HasExtReg.Value = 0

            cgHFruReg.Enabled = False
            cgHFruReg.Checked = False
            tsddOperFruReg.Enabled = False
            HasFruReg.ReadOnly = True
            HasFruReg.Value = 0

            cgHOliReg.Enabled = False
            cgHOliReg.Checked = False
            tsddOperOliReg.Enabled = False
            HasOliReg.ReadOnly = True
            HasOliReg.Value = 0

            cgHExtSec.Enabled = False
            cgHExtSec.Checked = False
            tsddOperExtSec.Enabled = False
            HasExtSec.ReadOnly = True
            HasExtSec.Value = 0

            cgHOliSec.Enabled = False
            cgHOliSec.Checked = False
            tsddOperOliSec.Enabled = False
            HasOliSec.ReadOnly = True
            HasOliSec.Value = 0

            cgHDeh.Enabled = False
            cgHDeh.Checked = False
            tsddOperDeh.Enabled = False
            HasDeh.ReadOnly = True
            HasDeh.Value = 0

            cgHTotal.Enabled = False
            cgHTotal.Checked = False
            tsddOperTotalHas.Enabled = False
            HasTotal.ReadOnly = True
            HasTotal.Value = 0
        Else
            cgHExtReg.Enabled = True
            cgHFruReg.Enabled = True
            cgHOliReg.Enabled = True
            cgHExtSec.Enabled = True
            cgHOliSec.Enabled = True
            cgHDeh.Enabled = True
            cgHTotal.Enabled = True
        End If
    End Sub
#End Region


End Class
