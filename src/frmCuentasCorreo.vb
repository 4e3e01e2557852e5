' Windows form for editing records of the cuentascorreo table through a clCabLin instance, which
' raises the events handled here. Load adds the generic toolbar, opens a MySQL connection from the
' first configured database, and hands that connection to clCabLin. The same connection serves
' validation reads and the Codigo lookup window, and is disposed when the form closes. Accounts
' marked Oculto are hidden from the lookup and refused at validation.
Imports Microsoft.VisualBasic.Interaction

Imports tsl5
Imports tsl5.Datos
Imports cablin
Imports cablin.clFuncionesGenericas
Imports cablin.clFunRegs
Public Class frmCuentasCorreo
    Public tp As System.Windows.Forms.TabPage = New TabPage("Cuotas")

    Public WithEvents clCab As clCabLin
    Public Shared sNumeroActuacion As String
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica


    ''' <summary>
    ''' Opened in frm_Load and shared with clCab and every query here, so it must stay open until
    ''' FormClosed disposes it.
    ''' </summary>
    Private bdTaltatecSocios As New MySql.Data.MySqlClient.MySqlConnection
    Public OtrosParametros As String
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If clCab.Estado <> "S/I" Then
            ' Cancel becomes True only when the user answers No; in state "S/I" the form closes
            ' without asking.
            e.Cancel = vbNo = MsgBox("¿Está seguro de salir de la aplicación?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "¡Atención!")
        End If
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        clFuncionesGenericas.AgregaBarraGenerica(Me, tlbBarraGenerica)
        ' dcn must be assigned before the form loads, and only BasesDatos(0) is used.
        bdTaltatecSocios = New MySql.Data.MySqlClient.MySqlConnection(bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
        bdTaltatecSocios.Open()
        clCab = New clCabLin(Me, "cuentascorreo", bdTaltatecSocios, False, "", "", "", "AP.CUENTASCORREO", dsc.idUsuario)
        ' Starting in "S/I" lets the form close without confirmation until a record is loaded.
        clCab.Estado = "S/I"
        RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)
    End Sub

    Private Sub frmCuentasCorreo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    Private Sub clCab_AntesValidarControl(ByVal Sender As Object, ByRef Cancelar As Boolean) Handles clCab.AntesValidarControl
        Dim Dr As DataRow
        Select Case Ttag(Sender.tag, "NBD").ToString.ToUpper
            Case "CODIGO"
                ' Backslashes are doubled before quotes so the value stays a MySQL literal, e.g.
                ' O'B becomes O''B.
                Dr = Lee_Registro(bdTaltatecSocios, "CuentasCorreo", "Codigo='" & Sender.value.ToString.Replace("\", "\\").Replace("'", "''") & "'", "", 0, False, True, Nothing)
                ' AndAlso skips reading Oculto when no row matches, so unknown codes pass
                ' validation.
                If Not IsNothing(Dr) AndAlso Dr.Item("Oculto") Then
                    Cancelar = True
                    MsgBox("No está autorizado a cambiar esta cuenta", MsgBoxStyle.Critical, "Atención")
                End If
            Case Else
        End Select
    End Sub

    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado

        Try
            Select Case clCab.Estado
                Case "EXISTE"
                Case "S/I"
                Case "NUEVO"

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub clCab_InicializaVentanas(ByVal Campo As String) Handles clCab.InicializaVentanas
        Select Case Campo.ToUpper
            Case "CODIGO"
                ' The Oculto=0 filter keeps hidden accounts out of the picker, matching the check
                ' in AntesValidarControl.
                clCab.AnadeVentanas("Codigo", New frmVDDCuentas, bdTaltatecSocios, "*", "cuentascorreo", "Codigo", "Oculto=0", "Codigo", False, Nothing)
        End Select
    End Sub
End Class
