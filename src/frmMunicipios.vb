' Edits municipality records through a clCabLin object that works on table "AP.MUNICIPIOS" over a
' MySQL connection. On load, the form adds the generic toolbar, opens the connection from the
' first entry of dcn.BasesDatos, creates clCab and sets its state to "S/I". From then on clCab
' raises events that this class handles: checking codes before a field is accepted, filling
' comarca and province names after a value is assigned, and building lookup windows. The
' connection is shared by every lookup and is disposed when the form closes.
Imports cablin

Public Class frmMunicipios
    Inherits tsFormulario

    Public tp As New Windows.Forms.TabPage("Municipios")

    Public Shared sNumeroActuacion As String

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive its events; it is only created in
    ''' the Load handler, so FormClosing and every clCab handler rely on Load having run first.
    ''' </summary>
    Public WithEvents clCab As clCabLin

    Private WithEvents tlbBarraGenerica As New ucBarraGenerica

    ''' <summary>
    ''' Replaced in Load by a connection built from the first configured database; clCab, all
    ''' Lee_Registro lookups and the lookup windows use that same connection, and FormClosed
    ''' disposes it.
    ''' </summary>
    Private bdTaltatecSocios As New MySql.Data.MySqlClient.MySqlConnection

#Region "Variables Publicas y privadas adicionales"

    Public OtrosParametros As String
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente


#End Region

    ''' <summary>
    ''' The confirmation prompt appears only when clCab's state differs from "S/I"; answering No
    ''' sets e.Cancel and keeps the form open, while Yes lets it close.
    ''' </summary>
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.clCab.Estado <> "S/I" Then
            e.Cancel = (MsgBox("¿Está seguro de salir de la aplicación?", _
                            MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, _
                            "¡Atención!") = MsgBoxResult.No)
        End If
    End Sub


    Private Sub frmMunicipios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        clFuncionesGenericas.AgregaBarraGenerica(Me, tlbBarraGenerica)

#Region "Abrimos las bases de datos"

        ' Only BasesDatos(0) is used for server, database, user, password and port; the connection
        ' is opened before clCab is constructed with it.
        bdTaltatecSocios = New MySql.Data.MySqlClient.MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, _
        dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
        bdTaltatecSocios.Open()

#End Region

        clCab = New clCabLin(Me, "Municipios", bdTaltatecSocios, False, _
        , , , "AP.MUNICIPIOS", dsc.idUsuario)
        ' Starting in "S/I" means a form closed right after loading asks no confirmation.
        clCab.Estado = "S/I"

        RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)

    End Sub

    Private Sub frmMunicipios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    ''' <summary>
    ''' Setting Cancelar to True rejects the control's value. The field is chosen by the "NBD" entry
    ''' that Ttag reads from the sender's Tag, compared in upper case.
    ''' </summary>
    Private Sub clCab_AntesValidarControl(ByVal Sender As Object, ByRef Cancelar As Boolean) Handles clCab.AntesValidarControl
        Dim drComarca As DataRow = Nothing
        Dim drProvincia As DataRow = Nothing
        Dim drMunicipio As DataRow = Nothing

        Select Case Ttag(Sender.TAG, "NBD").ToUpper
            Case "CODIGOMUNICIPIO"
                ' An empty municipality code passes. Otherwise it must be exactly 5 characters,
                ' and its first two must exist as CodigoProvincia in provincias; for example,
                ' "28079" is checked against province "28".
                If Sender.text <> "" Then
                    If Not Sender.text.ToString.Length = 5 Then
                        Cancelar = True
                        MsgBox("La longitud del código del municipio debe ser de 5 caracteres", MsgBoxStyle.Critical, "Error")
                    Else
                        ' The code is escaped with EscapeString before it is concatenated into the
                        ' filter passed to Lee_Registro.
                        drProvincia = Lee_Registro(bdTaltatecSocios, "provincias", "CodigoProvincia='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Sender.text.ToString.Substring(0, 2)) & "'")
                        If drProvincia Is Nothing Then
                            Cancelar = True
                            MsgBox("No existe la provincia " & Sender.text.ToString.Substring(0, 2), MsgBoxStyle.Critical, "Error")
                        End If
                    End If
                End If
            ' Unlike the municipality code, an empty comarca code gets no exemption: its length 0
            ' fails the 4-character check.
            Case "CODIGOCOMARCA"
                If Not Sender.text.ToString.Length = 4 Then
                    Cancelar = True
                    MsgBox("La longitud del código de la comarca debe ser de 4 caracteres", MsgBoxStyle.Critical, "Error")
                Else
                    drComarca = Lee_Registro(bdTaltatecSocios, "comarcas", "CodigoComarca='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Sender.text.ToString) & "'")
                    If drComarca Is Nothing Then
                        Cancelar = True
                        MsgBox("No existe la comarca " & Sender.text, MsgBoxStyle.Critical, "Error")
                    Else

                        ' A comarca that exists must also belong to the province already in the
                        ' current header row; both sides are compared as text.
                        If drComarca("CodigoProvincia") <> clCab.drCabeceraActual("CodigoProvincia").ToString Then
                            Cancelar = True
                            MsgBox("La comarca " & drComarca("Nombre") & " no es de la provincia " & clCab.drCabeceraActual("CodigoProvincia"), MsgBoxStyle.Critical, "Error")
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs after clCab assigns a value. It fills the display-only "N-E:" fields, and for a
    ''' municipality code it also copies the comarca and province codes into the current header row.
    ''' </summary>
    Private Sub clCab_DespuesAsignarValor(ByVal sender As Object) Handles clCab.DespuesAsignarValor
        Dim drComarca As DataRow = Nothing
        Dim drProvincia As DataRow
        Dim drMunicipio As DataRow

        Select Case Ttag(sender.TAG, "NBD").ToUpper
            Case "CODIGOMUNICIPIO"
                If sender.text <> "" Then
                    ' For a stored municipality, the comarca and province come from its own row.
                    ' For a code not yet stored, the province is taken from the first two
                    ' characters and drComarca stays Nothing, so the comarca name is cleared.
                    drMunicipio = Lee_Registro(bdTaltatecSocios, "Municipios", "CodigoMunicipio='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(sender.text.ToString) & "'")
                    If Not drMunicipio Is Nothing Then
                        drComarca = Lee_Registro(bdTaltatecSocios, "Comarcas", "CodigoComarca='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(drMunicipio("CodigoComarca").ToString) & "'")
                        drProvincia = Lee_Registro(bdTaltatecSocios, "Provincias", "CodigoProvincia='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(drMunicipio("CodigoProvincia").ToString) & "'")
                    Else
                        drProvincia = Lee_Registro(bdTaltatecSocios, "Provincias", "CodigoProvincia='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(sender.text.ToString.Substring(0, 2)) & "'")
                    End If
                    ' When no comarca is found, only the display name is blanked and CodigoComarca
                    ' is left unchanged.
                    If drComarca Is Nothing Then
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:COMARCA", "", False)
                    Else
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:COMARCA", drComarca("Nombre"), False)
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "CodigoComarca", drComarca("CodigoComarca"), False)
                    End If
                    If drProvincia Is Nothing Then
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:PROVINCIA", "", False)
                    Else
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:PROVINCIA", drProvincia("Nombre"), False)
                        ' This is the only assignment here that passes True as the last argument;
                        ' every other call passes False.
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "CodigoProvincia", drProvincia("CodigoProvincia"), True)
                    End If
                End If
            ' Changing the comarca code only refreshes its display name, and an empty or unknown
            ' code clears that name.
            Case "CODIGOCOMARCA"
                If sender.text <> "" Then
                    drComarca = Lee_Registro(bdTaltatecSocios, "Comarcas", "CodigoComarca='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(sender.text.ToString) & "'")
                    If drComarca Is Nothing Then
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:COMARCA", "", False)
                    Else
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:COMARCA", drComarca("Nombre"), False)
                    End If
                Else
                    clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:COMARCA", "", False)
                End If
        End Select


    End Sub
    
    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado
        ' Any exception raised while reacting to a state change is shown in a message box and not
        ' passed back to clCab.
        Try

            Select Case clCab.Estado
                Case "EXISTE"

                Case "S/I"

                Case "NUEVO"

            End Select

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' clCab calls this per field to build its lookup window. The municipality list inner-joins
    ''' provincias, so rows without a matching province are left out. It left-joins comarcas, so
    ''' municipalities without a comarca still appear with an empty Comarca. Rows are sorted by
    ''' name, then by province.
    ''' </summary>
    Private Sub clCab_InicializaVentanas(ByVal Campo As String) Handles clCab.InicializaVentanas
        Select Case Campo.ToUpper
            Case "CODIGOMUNICIPIO"
                clCab.AnadeVentanas("CodigoMunicipio", New frmVDDPoblaciones, bdTaltatecSocios, "municipios.*, provincias.Nombre as Provincia, comarcas.Nombre as Comarca", _
                                    "municipios inner join provincias on provincias.CodigoProvincia=municipios.CodigoProvincia left join comarcas on comarcas.CodigoComarca=municipios.CodigoComarca", _
                                    "municipios.Nombre, Provincia", , , False, Nothing)
            Case "CODIGOCOMARCA"
                clCab.AnadeVentanas("CodigoComarca", New frmVDDComarcas, bdTaltatecSocios, "comarcas.*, Provincias.Nombre as Provincia", _
                                    "comarcas inner join Provincias on Provincias.CodigoProvincia=comarcas.CodigoProvincia", _
                                    "comarcas.Nombre, provincias.Nombre", , , False, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Setting Cancelar to True rejects the grid edit. A postal code must be 5 characters, and its
    ''' first two must equal the header's CodigoProvincia; for example, "28001" passes under
    ''' province "28" and "08001" is rejected.
    ''' </summary>
    Private Sub tdrCodigosPostales_AntesActualizarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn, ByRef ValorAnterior As Object, ByRef Cancelar As Boolean) Handles tdrCodigosPostales.AntesActualizarColumna
        Select Case e.DataField.ToUpper
            Case "CODIGOPOSTAL"
                If e.Value.ToString.length <> 5 Then
                    Cancelar = True
                    MsgBox("El código postal es incorrecto", MsgBoxStyle.Critical, "Error")
                Else
                    If e.Value.ToString.Substring(0, 2) <> clCab.drCabeceraActual("CodigoProvincia").ToString Then
                        Cancelar = True
                        MsgBox("El código postal no corresponde a esta provincia", MsgBoxStyle.Critical, "Error")
                    End If
                End If
        End Select
    End Sub

End Class
