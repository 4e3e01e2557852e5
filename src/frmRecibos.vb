Imports MySql.Data.MySqlClient
Imports cablin.clFuncionesGenericas

''' <summary>
''' Un recibo (tabla recibos) y sus movimientos (movimientosrecibos). Se abre desde el menú o desde
''' frmSocios ("Mas Detalles"), que escribe CodigoRecibo en la ficha y llama a MueveCursor.
''' </summary>
Public Class frmRecibos
    Inherits cablin.tsFormulario

    Public tp As New TabPage("Recibos")
    Public WithEvents clCab As cablin.clCabLin

    Private WithEvents tlbBarraGenerica As New ucBarraGenerica
    ''' <summary>
    ''' Replaced in Load by an open connection to the first configured database, and disposed in
    ''' FormClosed.
    ''' </summary>
    Private bdTaltatecSocios As New MySqlConnection

    Public OtrosParametros As String
    ''' <summary>
    ''' Set by whoever opens the form, before Load runs, because Load reads dcn and dsc.
    ''' </summary>
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente

    Private Sub frmRecibos_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Confirmation is asked for only when the state is not "S/I"; answering No cancels the
        ' close.
        If clCab.Estado <> "S/I" Then
            e.Cancel = (MsgBox("¿Está seguro de salir de la aplicación?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "¡Atención!") = MsgBoxResult.No)
        End If
    End Sub

    Private Sub frmRecibos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AgregaBarraGenerica(Me, tlbBarraGenerica)
        bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
        bdTaltatecSocios.Open()
        ' clCab is created only once the connection is open, and it starts in the "S/I" state.
        clCab = New cablin.clCabLin(Me, "recibos", bdTaltatecSocios, False, "", "", "idFinca|idSerie|idUltimoMovimientoEconomico|idUltimoEnumAsociadoEconomico", "AP.RECIBOS", dsc.idUsuario)
        clCab.Estado = "S/I"
        RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)
    End Sub

    Private Sub frmRecibos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    ''' <summary>Con la ficha cargada se muestran la forma de pago y el último movimiento económico.</summary>
    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado
        Try
            If clCab.Estado = "EXISTE" Then
                For Each Campo In {"idFormaPago", "idUltimoMovimientoEconomico"}
                    Dim dr As DataRow = Nothing
                    If clCab.drCabeceraActual(Campo) IsNot DBNull.Value Then dr = Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual(Campo), "", 0, False, True, Nothing)
                    ' For each id field, the enumeration's description goes into "N-E:" plus the
                    ' field name without its "id" prefix. Example: idFormaPago fills
                    ' N-E:FormaPago. A null id writes "".
                    clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:" & Campo.Substring(2), If(dr Is Nothing, "", dr("Descripcion")), False, True, False)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>Los recibos vienen de la generación: un código que no existe se rechaza en lugar de abrir una ficha nueva.</summary>
    Private Sub clCab_AntesValidarControl(ByVal Sender As Object, ByRef Cancelar As Boolean) Handles clCab.AntesValidarControl
        ' Only the control tagged CodigoRecibo with non-empty text is checked. Any other control
        ' passes through unchanged.
        If Ttag(Sender.Tag, "NBD").ToUpper <> "CODIGORECIBO" OrElse Sender.Text = "" Then Exit Sub
        Dim cmd As New MySqlCommand("select count(*) from recibos where CodigoRecibo=@Codigo", bdTaltatecSocios)
        cmd.Parameters.AddWithValue("@Codigo", Sender.Text)
        If cmd.ExecuteScalar = 0 Then
            Cancelar = True
            MsgBox("No existe el recibo " & Sender.Text, MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    Private Sub clCab_InicializaVentanas(ByVal Campo As String) Handles clCab.InicializaVentanas
        If Campo.ToUpper = "CODIGORECIBO" Then
            ' The lookup lists receipts newest first, with the description of their last economic
            ' movement. The left join keeps receipts that have no movement.
            clCab.AnadeVentanas("CodigoRecibo", New frmVDDRecibos, bdTaltatecSocios, "recibos.*, enumeraciones.descripcion", "recibos left join enumeraciones on enumeraciones.idenumeracion=recibos.idUltimoMovimientoEconomico", "FechaEmision desc, CodigoRecibo desc", "", "CodigoRecibo", False, Nothing)
        End If
    End Sub

End Class
