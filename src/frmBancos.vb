' Runs a bank-maintenance form. On load it adds the generic toolbar, opens a MySQL connection to
' the first configured database and passes that open connection to a clCabLin object bound to
' "AP.BANCOS", starting in state "S/I". The object then calls back into the form through its
' EstadoCambiado and InicializaVentanas events. Closing asks the user to confirm unless the state
' is "S/I", and the connection is disposed once the form has closed.
Imports MySql.Data.MySqlClient
Imports cablin.clFuncionesGenericas

Imports cablin

Public Class frmBancos
    Inherits cablin.tsFormulario

    Public tp As New TabPage("Bancos")

    Public Shared sNumeroActuacion As String
    Public WithEvents clCab As cablin.clCabLin


    Private WithEvents tlbBarraGenerica As New ucBarraGenerica
    Private bdTaltatecSocios As New MySqlConnection

    Public OtrosParametros As String

    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        If (clCab.Estado = "S/I") Then
            ' Sin Ficha Cargada
        Else
            ' e.Cancel is true only when the user answers No, so Yes lets the close go ahead.
            e.Cancel = (MsgBox("¿Está seguro de salir de la aplicación?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "¡Atención!") = MsgBoxResult.No)
        End If
    End Sub
    Private Sub frm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub
    Private Sub frmBancos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        AgregaBarraGenerica(Me, tlbBarraGenerica)

        ' dcn must be set before the form loads, and only the first entry of BasesDatos is read.
        bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL( _
                            dcn.BasesDatos(0).Servidor _
                            , dcn.BasesDatos(0).DataBase _
                            , dcn.BasesDatos(0).Usuario _
                            , dcn.BasesDatos(0).Password _
                            , dcn.BasesDatos(0).Puerto _
                            , 60 _
                            ))
        bdTaltatecSocios.Open()

        ' The connection is already open at this point, because it was opened on the line above.
        clCab = New clCabLin(Me, "Bancos", bdTaltatecSocios, False, "", "", "", "AP.BANCOS", dsc.idUsuario)

        ' Starting in "S/I" means that closing before any record is loaded skips the confirmation
        ' prompt.
        clCab.Estado = "S/I"

        RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)

    End Sub
    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado
        Try
            Select Case clCab.Estado

                Case "EXISTE"

                Case "S/I"

                Case "NUEVO"

            End Select
        Catch ex As Exception
            ' Any exception raised while handling the state change is shown in a message box and
            ' is not passed on.
            MsgBox(ex.Message, vbOKOnly, "Error")
        End Try
    End Sub
    Private Sub clCab_InicializaVentanas(ByVal Campo As String) Handles clCab.InicializaVentanas
        ' The field name is upper-cased, so "Codigo" also matches, and only that field registers a
        ' frmVDDBancos window.
        Select Case Campo.ToUpper
            Case "CODIGO"
                clCab.AnadeVentanas("Codigo", New frmVDDBancos, bdTaltatecSocios, "*", "Bancos", "Nombre", "", "Codigo", False, Nothing)
        End Select
    End Sub

End Class
