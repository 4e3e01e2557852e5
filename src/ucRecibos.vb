' A search-filter panel for receipts that runs inside a value-search form. On load it climbs from
' its own form to the owning selection form and takes that form's session, configuration and
' connection objects. It then opens a MySQL connection to the first configured database. It hands
' that connection to a clCabLin, together with lookup windows over the payment-method and movement
' enumeration groups. The remaining handlers tie each filter group and its date pickers to a
' checkbox or radio option, resetting the pickers to DBNull when switched off. The connection
' lives until the control is disposed.
Imports cablin
Public Class ucRecibos
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Starts as an unopened connection, so the Disposed handler always has an object to dispose
    ''' even when Load fails before the real connection replaces it.
    ''' </summary>
    Private bdTaltatecSocios As New MySql.Data.MySqlClient.MySqlConnection
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente
    Public WithEvents clCab As cablin.clCabLin

    Private Sub ucRECIBOS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure below, such as a failed cast while locating the parent forms or a refused
        ' connection, lands in the Catch. It shows a critical message box and skips the remaining
        ' setup, so clCab can stay Nothing.
        Try

            'Creamos los TS de la pantalla que tiene el UC
            Dim v As frmVDDValoresBusqueda = Me.FindForm
            'Creamos un frmSelecEntidades
            Dim ms As frmSelecEntidades = v.OwnerControl.FindForm
            'Recuperamos las entidades del frmSelecEntidades
            dsc = ms.dsc
            dcfg = ms.dcfg
            dcn = ms.dcn

            ' Only the first entry of dcn.BasesDatos is used, so a connection list with no entries
            ' throws here and is reported by the Catch.
            bdTaltatecSocios = New MySql.Data.MySqlClient.MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            ' The connection is opened before clCab and the lookup windows are built, since every
            ' one of them receives this connection.
            Call bdTaltatecSocios.Open()
            clCab = New cablin.clCabLin(Me, "SelecRecibos", bdTaltatecSocios, False, "", "", "", "", 0)

            'VENTANA DE AYUDA FORPAG
            Call clCab.AnadeVentanas("N-E:FormaPago", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "Grupo='FORPAG'", "descripcion", False, FormaPago)
            'VENTANA DE AYUDA TipoUM
            Call clCab.AnadeVentanas("N-E:TipoUM", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "Grupo='MOVREC'", "descripcion", False, tsddTipoUMovimiento)
            'VENTANA DE AYUDA TipoAM
            Call clCab.AnadeVentanas("N-E:TipoAM", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "Grupo='MOVREC'", "descripcion", False, tsddTipoAMovimiento)
            'VENTANA DE AYUDA SubTipoAM
            Call clCab.AnadeVentanas("N-E:SubTipoAM", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "Grupo='MOVREC'", "descripcion", False, tsddSubTipoAMovimiento)
            'VENTANA DE AYUDA SubTipoUM
            Call clCab.AnadeVentanas("N-E:SubTipoUM", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "Grupo='MOVREC'", "descripcion", False, tsddSubTipoUMovimiento)

            ' Reached only when every step above succeeded.
            clCab.Estado = "Introduzca Datos"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error en ucRECIBOS_Load")
        End Try
    End Sub

    Private Sub ucRecibos_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Disposes whichever connection the field holds at this point, which is the initial
        ' unopened one if Load never got past the parent-form lookup.
        bdTaltatecSocios.Dispose()
    End Sub

    Private Sub cbFiltrarFechaEmision_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFiltrarFechaEmision.CheckedChanged
        gbFechaEmision.Enabled = cbFiltrarFechaEmision.Checked
        If cbFiltrarFechaEmision.Checked = False Then
            ' Clearing both ends to DBNull leaves no stale dates in a filter that is switched off.
            FechaEmisionFinal.Value = DBNull.Value
            FechaEmisionInicial.Value = DBNull.Value
        End If
    End Sub

    Private Sub cbFiltrarFP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFiltrarFP.CheckedChanged
        ' The group box follows the checkbox, while the pickers' own Enabled state follows the
        ' interval radio option. Turning the checkbox on with the interval option unselected
        ' leaves the pickers disabled and empty.
        gbFechaPago.Enabled = cbFiltrarFP.Checked

        If rbIntervaloFechasP.Checked = True Then
            FechaPagoInicial.Enabled = True
            FechaPagoFinal.Enabled = True
        Else
            FechaPagoFinal.Value = DBNull.Value
            FechaPagoInicial.Value = DBNull.Value
            FechaPagoInicial.Enabled = False
            FechaPagoFinal.Enabled = False
        End If


    End Sub

    Private Sub cbFiltrarFA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFiltrarFA.CheckedChanged
        ' Applies the same pattern as the payment-date filter, with the annulment-date group and
        ' its interval radio option.
        gbFechaAnulacion.Enabled = cbFiltrarFA.Checked

        If rbIntervaloFechasA.Checked = True Then
            FechaAnulacionInicial.Enabled = True
            FechaAnulacionFinal.Enabled = True
        Else
            FechaAnulacionFinal.Value = DBNull.Value
            FechaAnulacionInicial.Value = DBNull.Value
            FechaAnulacionInicial.Enabled = False
            FechaAnulacionFinal.Enabled = False
        End If
    End Sub

    Private Sub cbFiltrarUltimoMovimiento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFiltrarUltimoMovimiento.CheckedChanged
        gbUltimoMovimiento.Enabled = cbFiltrarUltimoMovimiento.Checked
        If cbFiltrarUltimoMovimiento.Checked = False Then
            FechaUMFinal.Value = DBNull.Value
            FechaUMInicial.Value = DBNull.Value
        End If
    End Sub

    Private Sub cbFiltarAlgunMovimiento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFiltarAlgunMovimiento.CheckedChanged
        gbAlgunMovimiento.Enabled = cbFiltarAlgunMovimiento.Checked
        If cbFiltarAlgunMovimiento.Checked = False Then
            FechaAMFinal.Value = DBNull.Value
            FechaAMInicial.Value = DBNull.Value
        End If
    End Sub

    Private Sub cbFiltrarImportes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFiltrarImportes.CheckedChanged
        gbImportes.Enabled = cbFiltrarImportes.Checked
        ' The amounts are reset to 0 when the filter is turned on and left as they were when it is
        ' turned off, unlike the date filters.
        If cbFiltrarImportes.Checked = True Then
            ImporteMaximo.Value = 0
            ImporteMinimo.Value = 0
        End If
    End Sub

    Private Sub rbForpagSeleccionado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbForpagSeleccionado.CheckedChanged
        ' The payment-method lookup registered in Load can only be edited while the "selected"
        ' option is chosen.
        FormaPago.Enabled = rbForpagSeleccionado.Checked
    End Sub

    Private Sub rbIntervaloFechasA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbIntervaloFechasA.CheckedChanged
        ' CheckedChanged fires both when this option is picked and when another option in its
        ' group takes over. The Else branch therefore runs on deselection, clearing the annulment
        ' dates.
        If rbIntervaloFechasA.Checked = True Then
            FechaAnulacionInicial.Enabled = True
            FechaAnulacionFinal.Enabled = True
        Else
            FechaAnulacionInicial.Enabled = False
            FechaAnulacionFinal.Enabled = False
            FechaAnulacionInicial.Value = DBNull.Value
            FechaAnulacionFinal.Value = DBNull.Value
        End If
    End Sub

    Private Sub rbIntervaloFechasp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbIntervaloFechasP.CheckedChanged
        ' Mirrors the annulment handler for payment dates, so choosing a non-interval option
        ' discards any typed range.
        If rbIntervaloFechasP.Checked = True Then
            FechaPagoInicial.Enabled = True
            FechaPagoFinal.Enabled = True
        Else
            FechaPagoInicial.Enabled = False
            FechaPagoFinal.Enabled = False
            FechaPagoInicial.Value = DBNull.Value
            FechaPagoFinal.Value = DBNull.Value
        End If
    End Sub

End Class
