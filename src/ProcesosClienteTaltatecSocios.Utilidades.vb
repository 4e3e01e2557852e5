' Shared helpers for this partial class. Anadelogtxt appends one-line, timestamped log entries and
' falls back to mail if the write fails. Two routines insert entity history rows, one of them
' storing a file first and linking to it. Esperar and DetenerEspera must be called in that order:
' they share Esperando, fEsperar and thEspera to run a wait form on its own thread. ObtieneNombre
' splits a full name into quoted parts, and RecalculaIBAN rewrites each entity's stored IBAN
' prefix from its bank fields.
Imports tsl5
Imports tsl5.bbdd
Imports tsl5.Ficheros
Imports tsl5.Correo.Funciones
Imports cablin
Imports cablin.clFuncionesGenericas
Imports ITaltatecSociosNR.WS_TaltatecSocios
Imports ITaltatecSociosNR.tsProcesos
Imports BBDDTaltatecSocios
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports BBDDTaltatecSocios.Utilidades
Imports System.Threading

Partial Public Class ProcesosClienteTaltatecSocios

#Region " Declaración de variables. "
#End Region

    Friend Shared Sub Anadelogtxt(ByVal Mensaje As String, ByVal FicheroLog As String)
        Dim fic As StreamWriter = Nothing
        Try
            ' Line breaks become "---" so that each entry stays on a single line of the log.
            Mensaje = Mensaje.Replace(vbCrLf, "---")
            If File.Exists(FicheroLog) Then
                fic = File.AppendText(FicheroLog)
            Else
                fic = File.CreateText(FicheroLog)
            End If
            ' Each entry is the current time, the working set and the private memory (each padded
            ' to 20 characters), then the message, separated by "|".
            Mensaje = DateAndTime.Now.ToString & "|Ws: " & Process.GetCurrentProcess.WorkingSet64.ToString.PadLeft(20) & " PMS: " & Process.GetCurrentProcess.PrivateMemorySize64.ToString.PadLeft(20) & "|" & Mensaje
            fic.WriteLine(Mensaje)
        Catch ex As Exception
            Try
                Dim emailorigen As String = "avisos@proveedor.example"
                Dim serversmtp As String = "smtp.proveedor.example"
                ' If writing fails, the error, stack trace and source are mailed over SMTP on port
                ' 25. Any error while mailing is swallowed, so logging never throws to the caller.
                EnviaCorreo(serversmtp, System.Environment.MachineName & "@cliente.example", emailorigen, "Error Anadelogtxt. " & Mensaje, System.Environment.MachineName & ".- " & ex.Message & vbCrLf & ex.StackTrace & vbCrLf & ex.Source, Nothing, "", "", "", "", 25, False, False)
            Catch exMail As Exception
            End Try
        Finally
            Try
                ' fic is still Nothing if opening the file failed, and the surrounding Try absorbs
                ' the resulting error.
                fic.Close()
            Catch
            End Try
        End Try
    End Sub
    Friend Shared Sub InsertaHistoricoEntidades(ByVal bd As MySql.Data.MySqlClient.MySqlConnection, _
                                                ByVal CodigoEntidad As String, _
                                                ByVal CodigoTipoHistorico As String, _
                                                ByVal Detalle As String, _
                                          idUsuario As Integer)
        Try
            ' The history type id comes from enumeraciones by Codigo, with backslashes and quotes
            ' escaped for a MySQL literal. The other values go as positional "?" parameters in
            ' column order.
            EjecutaComandoMysql(bd, "INSERT INTO historicoentidades (codigoentidad, idtipo, Detalle, Fecha, idusuario) VALUES (?, ?, ?, ?, ?)", _
                                {CodigoEntidad, Lee_Registro(bd, "enumeraciones", "Codigo='" & Replace(Replace(CodigoTipoHistorico, "\", "\\"), "'", "''") & "'", "", 0, False, True, Nothing)("idenumeracion"), Detalle, DateAndTime.Now, idUsuario})
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    Friend Shared Sub InsertaHistoricoEntidadesConFichero(ByVal BD As Datos.BBDD, _
                                                          ByVal CodigoEntidad As String, _
                                                          ByVal CodigoTipoFichero As String, _
                                                          Extension As String, _
                                                          ByVal CodigoTipoHistorico As String, _
                                                          ByVal Detalle As String, _
                                                          ByVal Fichero As String, _
                                                          ByVal idUsuario As Integer)
        ' A missing enumeration code makes First throw, and the Catch then passes every
        ' error on to the caller.
        Try
            Dim cndSAS As asajasociosEntities = Utilidades.Conectar(BD)
            Dim idTipoFichero As Integer = (From en In cndSAS.enumeraciones Where en.Codigo = CodigoTipoFichero).First.idenumeracion
            Dim idTipoHistorico As Integer = (From en In cndSAS.enumeraciones Where en.Codigo = CodigoTipoHistorico).First.idenumeracion
            Dim fic As New BBDDTaltatecSocios.ficheros
            fic.Descripcion = Detalle
            fic.Fichero = FicheroAArrayBytes(Fichero)
            fic.Fecha = DateAndTime.Now
            fic.idTipo = idTipoFichero
            ' The stored file name is the entity code plus the given extension, such as "E001.pdf"
            ' for "E001" and "pdf".
            fic.NombreFichero = CodigoEntidad & "." & Extension
            cndSAS.AddToficheros(fic)
            ' This save must come first so that fic.idFichero holds its generated key before it is
            ' copied into the history row below.
            cndSAS.SaveChanges()
            Dim his As New historicoentidades
            his.codigoentidad = CodigoEntidad
            his.Detalle = Detalle
            his.NombreFichero = fic.NombreFichero
            his.Fecha = DateAndTime.Now
            his.idUsuario = idUsuario
            his.idFicheroAsociado = fic.idFichero
            his.idTipo = idTipoHistorico
            cndSAS.AddTohistoricoentidades(his)
            cndSAS.SaveChanges()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Disables the calling form and sets Esperando before starting the thread, so the loop in
    ''' EmpiezaEspera does not end at once.
    ''' </summary>
    Friend Shared Sub Esperar(fInicio As Form, Mensaje As String)
        fInicio.Enabled = False
        Esperando = True
        fEsperar = New frmEspere
        fEsperar.Mensaje.Text = Mensaje
        thEspera = New Threading.Thread(AddressOf EmpiezaEspera)
        thEspera.Start()
    End Sub

    ''' <summary>
    ''' This clears the flag that ends the DoEvents loop and waits for the waiting thread to close the form.
    ''' </summary>
    Friend Shared Sub DetenerEspera(fInicio As Form)
        fInicio.Enabled = True
        Esperando = False
        ' Only valid after Esperar has created thEspera. Join blocks until the loop sees the
        ' cleared flag and closes the form.
        thEspera.Join()
    End Sub

    Private Shared Sub EmpiezaEspera()
        fEsperar.Show()
        fEsperar.Refresh()
        ' Do/Loop While runs at least once, pumping messages on this thread so the wait form stays
        ' responsive until Esperando is cleared.
        Do
            Application.DoEvents()
        Loop While Esperando = True
        fEsperar.Close()
    End Sub

    Private Shared Sub ObtieneNombre(ByVal NombreCompleto As String, ByRef Nombre As String, ByRef Apellidos As String)
        ' The "sr. d. " (7 characters) and "sra. dña. " (10 characters) prefixes are checked one
        ' after the other, case-insensitively, and cut off.
        Dim Nombres As Boolean = NombreCompleto.ToLower.StartsWith("sr. d. ")
        If Nombres Then
            NombreCompleto = NombreCompleto.Substring(7)
        End If

        Nombres = NombreCompleto.ToLower.StartsWith("sra. dña. ")
        If Nombres Then
            NombreCompleto = NombreCompleto.Substring(10)
        End If
        ' For these compound first names, the first two words form the name.
        Nombres = (NombreCompleto.ToLower.StartsWith("juan carlos") Or _
                   NombreCompleto.ToLower.StartsWith("maría esther") Or _
                   NombreCompleto.ToLower.StartsWith("josé m.") Or _
                   NombreCompleto.ToLower.StartsWith("juan l.") Or _
                   NombreCompleto.ToLower.StartsWith("jesús n.") Or _
                   NombreCompleto.ToLower.StartsWith("josé luis") Or _
                   NombreCompleto.ToLower.StartsWith("maría isabel"))
        If Nombres Then
            Nombre = "'" & NombreCompleto.Split(Chr(32))(0).Trim & " " & NombreCompleto.Split(Chr(32))(1).Trim & "'"
            ' The quoted name is two characters longer than the bare name, so Length - 1 also
            ' skips the separating space. For "josé luis pérez gómez", Nombre is "'josé luis'"
            ' (11), and Substring(10) gives "pérez gómez".
            Apellidos = "'" & NombreCompleto.Substring(Math.Min(Nombre.Length - 1, NombreCompleto.Length)).Trim & "'"
        Else
            Nombres = NombreCompleto.Contains(" ")
            If Nombres Then
                Nombre = "'" & NombreCompleto.Split(Chr(32))(0) & "'"
                ' A split limited to two pieces keeps every word after the first, spaces included,
                ' as the surnames. With no space, the whole text is the name and Apellidos is an
                ' empty quoted string.
                Apellidos = "'" & NombreCompleto.Split(New Char() {" "c}, 2)(1) & "'"
            Else
                Nombre = "'" & NombreCompleto & "'"
                Apellidos = "''"
            End If
        End If
    End Sub

    Public Shared Sub RecalculaIBAN(dcn As Datos.DatosConexionCliente)
        ' Only the first database in dcn.BasesDatos is used.
        Using cn As New MySql.Data.MySqlClient.MySqlConnection(GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            cn.Open()
            Dim tblPadres As DataTable = clFuncionesGenericas.LeeRegistrosSQLMySQL(cn, "select * from entidades where length(codigobanco)>0", True, "DATASET", "TABLA")
            For Each reg In tblPadres.Rows
                ' An IBAN starts with the country code and two check digits, so only those first
                ' four characters are kept as PrefijoIBAN.
                Dim IBAN As String = Bancos.Genericas.CalcularIBAN("ES", reg("CodigoBanco"), reg("CodigoOficinaBanco"), reg("DigitoControlCuenta"), reg("CuentaBancaria")).Substring(0, 4)
                clFuncionesGenericas.EjecutaSqlMySQL(cn, "update entidades set PrefijoIBAN='" & IBAN & "' where codigoentidad='" & Replace(Replace(reg("CodigoEntidad").ToString, "\", "\\"), "'", "''") & "'")
            Next
        End Using
    End Sub

End Class
