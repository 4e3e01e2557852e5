' Maintains rows of the plantillas table through a clCabLin header controller that works over a
' MySQL connection opened in Load and disposed when the form closes. Template type and group are
' stored as enumeration ids but shown as descriptions: EstadoCambiado turns the stored ids into
' descriptions when a record is loaded, and DespuesAsignarValor turns a chosen description back
' into an id. The template file itself is kept as a byte array in the Plantilla column. The attach
' button fills that column from a file whose extension comes from the type's enumeration row, the
' view button writes it to a temporary file and opens it, and saving is refused while the column
' is empty.
Imports cablin.clFuncionesGenericas
Imports tsl5
Imports tsl5.Utilidades
Imports MySql.Data.MySqlClient


Public Class frmPlantillas
    Inherits cablin.tsFormulario

    Public tp As New TabPage("Plantillas")
    Public WithEvents clCab As cablin.clCabLin
    Public Shared sNumeroActuacion As String
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica
    ''' <summary>
    ''' Shared by clCab and by every enumeration lookup on this form; the instance created here is
    ''' replaced by an opened one in Load.
    ''' </summary>
    Dim bdTaltatecSocios As New MySqlConnection
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    ''' <summary>
    ''' Must be set before the form loads, because Load reads its first database entry to build the
    ''' connection.
    ''' </summary>
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente
    Public OtrosParametros As String


    Private Sub frmPlantillas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The user is only asked to confirm while a record is loaded or new; in the S/I state the
        ' form closes at once, and answering No cancels the close.
        If clCab.Estado <> "S/I" Then
            e.Cancel = (MsgBox("¿Está seguro de salir de la aplicación?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "¡Atención!") = MsgBoxResult.No)
        End If

    End Sub
    Private Sub frmPlantillas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub
    Private Sub frmPlantillas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cablin.clFuncionesGenericas.AgregaBarraGenerica(Me, tlbBarraGenerica)

        bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
        ' Opened before clCabLin is constructed, since the controller receives this connection.
        bdTaltatecSocios.Open()
        clCab = New cablin.clCabLin(Me, "plantillas", bdTaltatecSocios, False, "", "idplantilla", "", "AP.PLANTILLAS", dsc.idUsuario)
        ' Starting in S/I lets the form close without a prompt and, through EstadoCambiado, keeps
        ' the attach and view buttons disabled.
        clCab.Estado = "S/I"
        RedibujaBarraGenerica(Me.tlbBarraGenerica.tbGenerico)
    End Sub

    Private Sub clCab_AntesDeAlmacenarCabecera(ByRef Cancelar As Boolean, ByVal Simulacion As Boolean) Handles clCab.AntesDeAlmacenarCabecera


        ' Setting the ByRef Cancelar to True stops the store, so a record cannot be saved without
        ' an attached file.
        If clCab.drCabeceraActual("Plantilla") Is DBNull.Value Then
            Cancelar = True
            MsgBox("Antes debe asignar una fichero", MsgBoxStyle.Exclamation, "Error")
        End If

    End Sub
    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado
        Try
            Select Case clCab.Estado
                Case "EXISTE"
                    ' The stored id is turned into a description for display; for example, idTipo
                    ' 5 reads the enumeration row with idenumeracion=5.
                    If Not clCab.drCabeceraActual("idTipo") Is DBNull.Value Then

                        Dim drEnum As DataRow = Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual("idTipo").ToString, "", 0, False, True, Nothing)
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:TipoPlantilla", drEnum("Descripcion"), False, True, False)
                    End If
                    If Not clCab.drCabeceraActual("idGrupo") Is DBNull.Value Then

                        Dim drEnum As DataRow = Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual("idGrupo").ToString, "", 0, False, True, Nothing)
                        clCab.AsignaValorAFila(clCab.drCabeceraActual, "N-E:GrupoPlantilla", drEnum("Descripcion"), False, True, False)
                    End If

                    btAdjuntar.Enabled = True
                    btVerPlantilla.Enabled = True
                Case "NUEVO"
                    ' A new record starts with no file, so the check in AntesDeAlmacenarCabecera
                    ' forces the user to attach one before saving.
                    clCab.drCabeceraActual("Plantilla") = DBNull.Value
                    btAdjuntar.Enabled = True
                    btVerPlantilla.Enabled = True

                Case "S/I"
                    btAdjuntar.Enabled = False
                    btVerPlantilla.Enabled = False
            End Select
        Catch ex As Exception
            ' Lookup errors are shown to the user and not rethrown, so the state change itself
            ' still stands.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub clCab_InicializaVentanas(ByVal Campo As String) Handles clCab.InicializaVentanas
        ' Campo is upper-cased, which is why every case label is written in upper case.
        Select Case Campo.ToUpper
            Case "CODIGO"
                clCab.AnadeVentanas("Codigo", New Global.ProcesosClienteTaltatecSocios.frmVDDPlantillas, bdTaltatecSocios, "*", "Plantillas", "Descripcion", "", "Codigo", False, Nothing)
            Case "N-E:TIPOPLANTILLA"
                ' Type, group and parameter-type choices all come from the enumeraciones table,
                ' each filtered by its own group code.
                clCab.AnadeVentanas("N-E:TipoPlantilla", New Global.ProcesosClienteTaltatecSocios.frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "Descripcion", "Grupo='TIPPLA'", "Descripcion", False, Nothing)

            Case "N-E:GRUPOPLANTILLA"
                clCab.AnadeVentanas("N-E:GrupoPlantilla", New Global.ProcesosClienteTaltatecSocios.frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "Descripcion", "Grupo='GRUPLA'", "Descripcion", False, Nothing)

            Case "LIN:PARAMETROSPLANTILLAS"
                clCab.AnadeVentanas("Plantilla", New Global.ProcesosClienteTaltatecSocios.frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "Descripcion", "Grupo='TIPPAR'", "Descripcion", False, tsddTipoParametro)

        End Select

    End Sub

    Private Sub clCab_DespuesAsignarValor(ByVal sender As Object) Handles clCab.DespuesAsignarValor
        Try

            ' The NBD entry of the control's tag names the field, upper-cased to match the case
            ' labels.
            Select Case Ttag(sender.TAG, "NBD").ToUpper()
                Case "N-E:TIPOPLANTILLA"
                    If sender.value.ToString <> "" Then
                        ' The reverse lookup from description to id is limited to the TIPPLA
                        ' group, and the text is escaped before it goes into the filter; an empty
                        ' value leaves idTipo unchanged.
                        Dim dr As DataRow = Lee_Registro(bdTaltatecSocios, "enumeraciones", "Descripcion='" & MySqlHelper.EscapeString(sender.value.ToString) & "' and grupo='TIPPLA'", "", 0, False, True, Nothing)
                        clCab.drCabeceraActual("idTipo") = dr("idenumeracion")
                    End If
                Case "N-E:GRUPOPLANTILLA"
                    If sender.value.ToString <> "" Then
                        Dim dr As DataRow = Lee_Registro(bdTaltatecSocios, "enumeraciones", "Descripcion='" & MySqlHelper.EscapeString(sender.value.ToString) & "' and grupo='GRUPLA'", "", 0, False, True, Nothing)
                        clCab.drCabeceraActual("idGrupo") = dr("idenumeracion")
                    End If

            End Select

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub TsrejParametros_DespuesActualizarColumna(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn) Handles TsrejParametros.DespuesActualizarColumna


        Select Case e.DataField.ToUpper
            Case "TIPO"
                ' When the Tipo text in the grid changes, the matching TIPPAR enumeration id is
                ' copied into the row's idtipoparametro column.
                If TsrejParametros.Columns("Tipo").Text <> "" Then
                    Dim dr As DataRow = Lee_Registro(bdTaltatecSocios, "enumeraciones", "Descripcion='" & MySqlHelper.EscapeString(TsrejParametros.Columns("Tipo").Text) & "' and grupo='TIPPAR'", "", 0, False, True, Nothing)
                    TsrejParametros.Columns("idtipoparametro").Text = dr("idenumeracion")
                End If


        End Select
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdjuntar.Click
        Try


            ' OrElse keeps the comparison with 0 from running on a DBNull value.
            If clCab.drCabeceraActual("idTipo") Is DBNull.Value OrElse clCab.drCabeceraActual("idTipo") = 0 Then
                MsgBox("Antes debe introducir el tipo de plantilla")
            Else

                Dim dr As DataRow = Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual("idTipo").ToString & " and grupo='TIPPLA'", "", 0, False, True, Nothing)
                Dim open As New OpenFileDialog
                ' The dialog filter is built from the type's row; for a Descripcion of "Word" and
                ' a ValorAlfabetico1 of "docx", it becomes "Word|*.docx".
                open.Filter = dr("Descripcion") & "|*." & dr("ValorAlfabetico1")
                open.ShowDialog()
                ' If the dialog is cancelled, FileName stays empty and the stored file is left as
                ' it was.
                If open.FileName <> "" Then
                    clCab.drCabeceraActual("Plantilla") = cablin.clFuncionesGenericas.FicheroAArrayBytes(open.FileName)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")

        End Try


    End Sub

    Private Sub btVerPlantilla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btVerPlantilla.Click
        If clCab.drCabeceraActual("Plantilla") Is DBNull.Value Then
            MsgBox("No hay aún ninguna plantilla asignada")
        Else
            Dim dr As DataRow = Lee_Registro(bdTaltatecSocios, "enumeraciones", "idenumeracion=" & clCab.drCabeceraActual("idTipo").ToString & " and grupo='TIPPLA'", "", 0, False, True, Nothing)
            ' The temporary file takes the type's extension, so Process.Start opens it with the
            ' program associated with that extension.
            Dim ficheroDestino As String = ObtieneFicheroAleatorio(dr("ValorAlfabetico1"))
            ByteArrayAFichero(clCab.drCabeceraActual("Plantilla"), ficheroDestino, False)
            Process.Start(ficheroDestino)

        End If

    End Sub
End Class
