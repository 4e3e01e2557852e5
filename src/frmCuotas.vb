' Edits records of the cuotas table through a clCabLin header helper bound to a MySQL connection.
' The connection comes from the first entry of dcn.BasesDatos and is opened on load, so dcn and
' dsc must be set before the form loads; the connection is disposed on close. Before a header is
' saved, the series text typed by the user is matched by description in enumeraciones and its id
' is stored in idSerie. When an existing record is shown, that id is read back into the series
' control. Lookup windows for Periodo and N-E:Serie are registered when the helper asks for them.
Partial Class frmCuotas

    Public tp As New TabPage("Cuotas")
    Public WithEvents clCab As cablin.clCabLin

    Public Shared sNumeroActuacion As String
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica
    Private bdTaltatecSocios As New MySql.Data.MySqlClient.MySqlConnection

    Public OtrosParametros As String
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Load sets the state to S/I, so the exit confirmation appears only after the helper
        ' leaves that state; answering No cancels the close.
        If clCab.Estado <> "S/I" Then
            e.Cancel = MsgBox("¿Está seguro de salir de la aplicación?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "¡Atención!") = MsgBoxResult.No
        End If
    End Sub

    Private Sub frmCuotas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cablin.clFuncionesGenericas.AgregaBarraGenerica(Me, tlbBarraGenerica)

        Me.bdTaltatecSocios = New MySql.Data.MySqlClient.MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
        bdTaltatecSocios.Open()

        ' The helper receives the connection, so it is built only after Open succeeds.
        clCab = New cablin.clCabLin(Me, "cuotas", bdTaltatecSocios, False, "", "", "", "AP.CUOTAS", dsc.idUsuario)
        clCab.Estado = "S/I"

        RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)
    End Sub

    Private Sub frmCuotas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the connection opened in Load.
        bdTaltatecSocios.Dispose()
    End Sub

    Private Sub clCab_AntesDeAlmacenarCabecera(ByRef Cancelar As Boolean, ByVal Simulacion As Boolean) Handles clCab.AntesDeAlmacenarCabecera
        ' Single quotes are doubled so a description such as O'X becomes O''X inside the filter
        ' text.
        Dim drSerie As DataRow = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "descripcion='" & Replace(CStr(clCab.colControles("N-E:Serie").text), "'", "''") & "'", "", 0, False, True, Nothing)
        If drSerie Is Nothing Then
            MsgBox("La serie indicada no existe.", MsgBoxStyle.OkOnly, "Error")
            Cancelar = True
            Exit Sub
        End If
        ' The record keeps the series by id, not by its text.
        clCab.drCabeceraActual("idSerie") = drSerie("idenumeracion")
    End Sub

    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado
        Try
            Select Case clCab.Estado
                Case "EXISTE"
                    ' Reverse of the save step: looks up the stored idSerie to show its
                    ' description.
                    Dim drSerie As DataRow = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual("idSerie").ToString, "", 0, False, True, Nothing)
                    clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:Serie", drSerie("Descripcion"), False, True, True)
                Case "S/I"
                Case "NUEVO"
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub clCab_InicializaVentanas(ByVal Campo As String) Handles clCab.InicializaVentanas
        ' Campo is upper-cased, so the field names match regardless of case.
        Select Case Campo.ToUpper()
            Case "PERIODO"
                clCab.AnadeVentanas("Periodo", New frmVDDCuotas(), bdTaltatecSocios, "Cuotas.*, enumeraciones.Descripcion as Serie", "Cuotas INNER JOIN enumeraciones ON enumeraciones.idenumeracion=cuotas.idSerie", "Periodo", "", "Periodo", False, Nothing)
            Case "N-E:SERIE"
                ' Offers only enumeraciones in group SERR that are not hidden.
                clCab.AnadeVentanas("N-E:Serie", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "Grupo='SERR' and Oculto=false", "descripcion", False, Nothing)
        End Select
    End Sub
End Class
