' Lets the user choose a value for the CausaBaja lookup when hosted inside a search-values form.
' On load it copies session, configuration and connection data from the owning selection form,
' opens a MySQL connection and builds a clCabLin helper that registers the lookup against that
' connection. The connection stays open while the control lives and is disposed with it.
Imports C1.Win.C1TrueDBGrid
Imports MySql.Data.MySqlClient
Imports System.Data.Common
Imports tsl5.Datos

Imports ITaltatecSociosNR.MySQL
Imports BBDDTaltatecSocios.MySQL
Imports cablin

Public Class ucBAJA
    Inherits System.Windows.Forms.UserControl
    Dim bdTaltatecSocios As New MySqlConnection
  
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente, dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente
    Public WithEvents clCab As clCabLin

    Private Sub ucBAJA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Both casts assume this hosting chain. On any failure the catch only shows a message,
            ' so clCab stays Nothing.
            Dim formularioContenedor As frmVDDValoresBusqueda = CType(Me.FindForm, frmVDDValoresBusqueda)
            Dim formularioPadre As frmSelecEntidades = CType(formularioContenedor.OwnerControl.FindForm, frmSelecEntidades)
            dsc = formularioPadre.dsc
            dcfg = formularioPadre.dcfg
            dcn = formularioPadre.dcn

            ' Only the first configured database in dcn.BasesDatos is used.
            bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()

            clCab = New clCabLin(Me, "SelecBaja", bdTaltatecSocios, False, "", "", "", "", 0)
            ' The Grupo='CAUBAJ' condition limits the lookup to that group of enumeraciones rows.
            clCab.AnadeVentanas("N-E:CausaBaja", New frmVDDTipoSocio(), bdTaltatecSocios, "*", "enumeraciones", "Descripcion", "Grupo='CAUBAJ'", "Descripcion", False, Nothing)
            clCab.Estado = "Introduzca Datos"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error en ucFECHAS_Load")
        End Try
    End Sub

    Private Sub ucBAJA_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        bdTaltatecSocios.Dispose()
    End Sub

    Private Sub cbFiltrarCausa_CheckedChanged(sender As Object, e As EventArgs) Handles cbFiltrarCausa.CheckedChanged
        If cbFiltrarCausa.Checked Then
            tsddCausa.Enabled = True
        Else
            tsddCausa.Enabled = False
            ' Clearing the value stops a stale cause from remaining while the filter is off.
            tsddCausa.Value = ""
        End If
    End Sub
End Class
