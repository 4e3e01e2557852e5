Partial Public Class frmUsuarios
    Inherits cablin.tsFormulario

#Region " Declaraciones "
    ''' <summary>
    ''' Pestaña a la que pertenece el formulario
    ''' </summary>
    Public tp As New TabPage("Usuarios")

    ''' <summary>
    ''' Created in the Load handler, so it is Nothing until then; FormClosing reads its Estado, and
    ''' the handlers below react to its events for the usuarios table.
    ''' </summary>
    Public WithEvents clCab As cablin.clCabLin


    ''' <summary>
    ''' Barra de botones del tipo estándar, las funciones asociadas a cada botón son:
    ''' New: prepara un registro nuevo
    ''' Edit:  Permite editar cualquier registro entrando por su clave
    ''' Save: Permite grabar un registro
    ''' Delete: Borra el registro actual
    ''' Primary, Previous, Next, Last: Permiten navegar entre los registros de la misma forma que la navegación habitual de Accesss
    ''' </summary>
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica

    ''' <summary>
    ''' Replaced in Load by a connection built from dcn; that one connection is passed to clCab, to
    ''' every lookup and to the drop-down windows, and is disposed when the form closes.
    ''' </summary>
    Dim bdTaltatecSocios As New MySql.Data.MySqlClient.MySqlConnection


#End Region


#Region " Parámetros  "

    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    ''' <summary>
    ''' Must be set before the form loads, because Load reads the server, database, user, password
    ''' and port of BasesDatos(0).
    ''' </summary>
    Public dcn As tsl5.Datos.DatosConexionCliente
    ''' <summary>
    ''' Must also be set before Load, which passes its idUsuario to clCab.
    ''' </summary>
    Public dsc As tsl5.Datos.DatosSesionCliente

    Public OtrosParametros As String
#End Region

#Region " Gestión del cerrar "

    Private Sub frmUsuarios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The exit question is asked only when the state is not "S/I", the state set at the end of
        ' loading; answering No sets e.Cancel and keeps the form open.
        If clCab.Estado <> "S/I" Then
            e.Cancel = (MsgBox("¿Está seguro de salir de la aplicación?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "¡Atención!") = MsgBoxResult.No)
        End If
    End Sub

#End Region

#Region "Colocación de controles en el formulario"

    ''' <summary>
    ''' Coloca la barra de botones estándar
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cablin.clFuncionesGenericas.AgregaBarraGenerica(Me, tlbBarraGenerica)

        Me.bdTaltatecSocios = New MySql.Data.MySqlClient.MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor,
                                                                                              dcn.BasesDatos(0).DataBase,
                                                                                              dcn.BasesDatos(0).Usuario,
                                                                                              dcn.BasesDatos(0).Password,
                                                                                              dcn.BasesDatos(0).Puerto,
                                                                                              60
                                                                                              ))

        ' Opened once here and kept open while the form lives, since every lookup below reuses it
        ' without reopening.
        Me.bdTaltatecSocios.Open()

        ' Binds clCab to the usuarios table with key idUsuarios; it runs after Open, so clCab
        ' receives a connection that is already open.
        Me.clCab = New cablin.clCabLin(Me, "usuarios", bdTaltatecSocios, False, , "idUsuarios", , "AP.USUARIOS", Me.dsc.idUsuario)
        ' Starting in "S/I" means closing straight after loading asks for no confirmation.
        Me.clCab.Estado = "S/I"

        RedibujaBarraGenerica(Me.tlbBarraGenerica.tbGenerico)

    End Sub

    Private Sub frmUsuarios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the connection opened in Load.
        bdTaltatecSocios.Dispose()
    End Sub

    Private Sub clCab_AntesDeAlmacenarCabecera(ByRef Cancelar As Boolean, ByVal Simulacion As Boolean) Handles clCab.AntesDeAlmacenarCabecera
        ' Any exception in this block, thrown by the password check or by a lookup, is shown and
        ' turned into Cancelar = True, which is how this handler stops the save.
        Try

            Dim drAux As DataRow


            ' The password is handled only when either field has text; with both empty, SHA1Passwd
            ' in the current row is left as it was.
            If Me.clCab.colControles("N-E:Contraseña").text <> "" Or
             Me.clCab.colControles("N-E:RepContraseña").text <> "" Then
                If Me.clCab.colControles("N-E:Contraseña").text <> Me.clCab.colControles("N-E:RepContraseña").text Then
                    Throw New Exception("Contraseña no coincide con su repetición")
                Else

                    ' Only the SHA-1 of a fixed prefix joined to the typed password is stored in
                    ' the row, not the password text.
                    Me.clCab.drCabeceraActual("SHA1Passwd") = tsl5.crypt.SHA1("SALT_PLACEHOLDER." & Me.clCab.colControles("N-E:Contraseña").text)


                End If

            End If

            'idGrupo
            drAux = cablin.clFuncionesGenericas.Lee_Registro(Me.bdTaltatecSocios, "GruposUsuarios", "Descripcion='" & Replace(Replace(CStr(Me.clCab.colControles("N-E:Grupo").text), "\", "\\"), "'", "''") & "'")

            ' The group is found by the description typed in N-E:Grupo, with backslashes and
            ' single quotes doubled so the text fits inside the quoted filter; its idGrupo is
            ' copied into the row.
            Me.clCab.drCabeceraActual("idGrupo") = drAux("idGrupo")
            ' idGrupoBD is written as 2 on every save, whatever group was chosen.
            Me.clCab.drCabeceraActual("idGrupoBD") = 2

            'cuentas
            drAux = cablin.clFuncionesGenericas.Lee_Registro(Me.bdTaltatecSocios, "cuentascorreo", "Codigo='" & Replace(Replace(CStr(Me.clCab.colControles("N-E:Cuenta").text), "\", "\\"), "'", "''") & "'")

            ' Same pattern for the mail account: the escaped Codigo from N-E:Cuenta is looked up
            ' in cuentascorreo and its idCuenta is stored.
            Me.clCab.drCabeceraActual("idCuenta") = drAux("idCuenta")



        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
            Cancelar = True
        End Try
    End Sub

    ''' <summary>
    ''' Cambia el estado de los campos según el estado de la fila activa
    ''' </summary>
    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado

        Try

            ' This is the reverse of the save-time lookups: for an existing row, the screen fields
            ' N-E:Grupo and N-E:Cuenta are filled from the stored ids, while NUEVO and S/I change
            ' nothing.
            Select Case Me.clCab.Estado
                Case "EXISTE"
                    Dim drGrupo, drCuenta As DataRow

                    drGrupo = cablin.clFuncionesGenericas.Lee_Registro(Me.bdTaltatecSocios, "GruposUsuarios", "idGrupo=" & Me.clCab.drCabeceraActual("idGrupo"))
                    Me.clCab.AsignaValorAFila(Me.clCab.drCabeceraActual, "N-E:Grupo", drGrupo("Descripcion"), , , False)

                    ' A null idcuenta shows an empty account instead of querying with a null id.
                    If Me.clCab.drCabeceraActual("idcuenta") Is DBNull.Value Then

                        Me.clCab.AsignaValorAFila(Me.clCab.drCabeceraActual, "N-E:Cuenta", "", , , False)


                    Else
                        drCuenta = cablin.clFuncionesGenericas.Lee_Registro(Me.bdTaltatecSocios, "cuentascorreo", "idCuenta=" & Me.clCab.drCabeceraActual("idcuenta"))

                        Me.clCab.AsignaValorAFila(Me.clCab.drCabeceraActual, "N-E:Cuenta", drCuenta("Codigo"), , , False)
                    End If


                Case "NUEVO"

                Case "S/I"


            End Select


        Catch ex As Exception
            ' Errors while filling the fields are only shown; the state has already changed.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Permite colocar parámetros a los posible DropDown que se vayan a colocar sobre el formulario
    ''' </summary>
    ''' <param name="Campo">Nombre del DropDown a asignar parámetros</param>
    Private Sub clCab_InicializaVentanas(ByVal Campo As String) Handles clCab.InicializaVentanas

        ' Campo is uppercased, so matching ignores case; each case registers a lookup window on
        ' the shared connection with its table and display column.
        Select Case Campo.ToUpper
            Case "USUARIO"
                Me.clCab.AnadeVentanas("Usuario", New frmVDDUsuarios, Me.bdTaltatecSocios, , "Usuarios", "Nombre", , "Usuario")

            Case "N-E:GRUPO"

                Me.clCab.AnadeVentanas("N-E:Grupo", New frmVDDGruposUsuarios, Me.bdTaltatecSocios, , "GruposUsuarios", "Descripcion", , "Descripcion")

            Case "N-E:CUENTA"
                ' Only the account window passes the extra condition Oculto=0.
                Me.clCab.AnadeVentanas("N-E:Cuenta", New frmVDDCuentas, Me.bdTaltatecSocios, , "cuentascorreo", "Codigo", "Oculto=0", "Codigo")
        End Select


    End Sub

    Private Sub clCab_DespuesAsignarValor(ByVal sender As Object) Handles clCab.DespuesAsignarValor

        ' Any error while reading the "NBD" entry of the sender's tag is only shown in a message
        ' box.
        Try
            Dim Direccion = cablin.clFuncionesGenericas.Ttag(sender.TAG, "NBD").ToUpper


        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub


#End Region

End Class
