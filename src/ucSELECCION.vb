' User control that, when loaded, takes the session, configuration and connection data from the
' selection form that owns its parent search form. It then opens a MySQL connection to the first
' configured database and passes it to a clCabLin instance for "SelecTipInf". The connection is
' disposed when the control is.
Imports System.Windows.Forms
Imports tsl5.Datos
Imports cablin.Mensajes
Imports C1.Win.C1TrueDBGrid
Imports MySql.Data.MySqlClient
Imports cablin

Public Class ucSELECCION

    ''' <summary>
    ''' Created unopened so that Disposed can still call Dispose if Load fails before the field is
    ''' reassigned.
    ''' </summary>
    Dim bdTaltatecSocios As New MySqlConnection
    Public dcfg As DatosConfiguracionCliente
    Public dcn As DatosConexionCliente
    Public dsc As DatosSesionCliente
    Public WithEvents clCab As clCabLin

    Friend dt As DataTable


 
    Private Sub ucSELECCION_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'Recupero el formulario padre
            Dim ofrm As frmVDDValoresBusqueda
            ' Assumes the control sits in a frmVDDValoresBusqueda whose OwnerControl is on a
            ' frmSelecEntidades; any other arrangement throws into the Catch.
            ofrm = Me.FindForm
            Dim frmSeleccion As frmSelecEntidades
            frmSeleccion = ofrm.OwnerControl.FindForm
            dsc = frmSeleccion.dsc
            dcfg = frmSeleccion.dcfg
            dcn = frmSeleccion.dcn

            bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL( _
                dcn.BasesDatos(0).Servidor, _
                dcn.BasesDatos(0).DataBase, _
                dcn.BasesDatos(0).Usuario, _
                dcn.BasesDatos(0).Password, _
                dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()
            clCab = New clCabLin(Me, "SelecTipInf", bdTaltatecSocios, False, "", "", "", "", 0L)
            clCab.Estado = "Introduzca Datos"
        Catch ex As Exception
            ' The error is shown, not rethrown, so the control stays loaded with clCab possibly
            ' Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error en ucTiposInformacion_Load")
        End Try
    End Sub

    Private Sub ucSELECCION_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        bdTaltatecSocios.Dispose()
    End Sub

    


End Class
