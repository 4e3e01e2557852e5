Imports System.IO
Imports System.Reflection
Imports MySql.Data.MySqlClient

''' <summary>
''' The test database (asajasocios on 127.0.0.1:3308 or $PUERTO_PRUEBAS, loaded fresh by tests/ejecutar.sh) and the
''' configuration, connection and session data the host hands to the plug-in.
''' </summary>
Public Module Sesion
    Public ReadOnly Raiz As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", ".."))
    Public dcn As New tsl5.Datos.DatosConexionCliente
    Public dcfg As New tsl5.Datos.DatosConfiguracionCliente
    Public dsc As New tsl5.Datos.DatosSesionCliente With {.idUsuario = 1}
    Public ReadOnly Puerto As String = If(Environment.GetEnvironmentVariable("PUERTO_PRUEBAS"), "3308")

    Sub New()
        dcn.BasesDatos.Add(New tsl5.Datos.BBDD With {.Servidor = "127.0.0.1", .Puerto = CInt(Puerto), .DataBase = "asajasocios", .Usuario = "socios", .Password = "socios"})
        dcfg.ConstantesCliente.RutaTmp = Path.GetTempPath
    End Sub

    ''' <summary>Reloads asajasocios from the shipped schema and the test data.</summary>
    Public Sub ReiniciaBaseDatos()
        Using cn As New MySqlConnection("server=127.0.0.1;port=" & Puerto & ";user id=socios;password=socios;SslMode=None;AllowUserVariables=True;CharSet=utf8mb4")
            cn.Open()
            Call New MySqlCommand("DROP DATABASE IF EXISTS asajasocios; CREATE DATABASE asajasocios CHARACTER SET utf8mb4; USE asajasocios;", cn).ExecuteNonQuery()
            For Each Fichero In {"src/BaseDeDatos/asajasocios.sql", "tests/datos/socios.sql"}
                Call New MySqlScript(cn, File.ReadAllText(Path.Combine(Raiz, Fichero))).Execute()
            Next
        End Using
    End Sub

    Public Function Conexion() As MySqlConnection
        Dim cn As New MySqlConnection("server=127.0.0.1;port=" & Puerto & ";database=asajasocios;user id=socios;password=socios;SslMode=None;CharSet=utf8mb4")
        cn.Open()
        Return cn
    End Function

    Public Function Valor(ByVal Sql As String) As Object
        Using cn = Conexion()
            Return New MySqlCommand(Sql, cn).ExecuteScalar
        End Using
    End Function

    Public Sub Ejecuta(ByVal Sql As String)
        Using cn = Conexion()
            Call New MySqlCommand(Sql, cn).ExecuteNonQuery()
        End Using
    End Sub
End Module

''' <summary>
''' Answers the modal windows (message boxes, dialogs) that open while an action runs: each handler
''' in turn gets the next window that opens, with its text, and closes or works it.
''' </summary>
Public Class Dialogos
    Public ReadOnly Vistos As New List(Of String)
    Private ReadOnly Pendientes As New Queue(Of Action(Of Form))
    Private ReadOnly Conocidos As New HashSet(Of Form)

    Public Function Luego(ByVal Manejador As Action(Of Form)) As Dialogos
        Pendientes.Enqueue(Manejador)
        Return Me
    End Function

    ''' <summary>Runs the action; every window that opens meanwhile goes to the next handler, or is closed.</summary>
    Public Sub Ejecuta(ByVal Accion As Action)
        For Each f As Form In Application.OpenForms
            Conocidos.Add(f)
        Next
        Dim Reloj As New Timer With {.Interval = 150}
        AddHandler Reloj.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                       If Conocidos.Add(f) AndAlso f.Modal Then
                                           Vistos.Add(Texto(f))
                                           If Pendientes.Count > 0 Then Pendientes.Dequeue()(f) Else f.Close()
                                       End If
                                   Next
                               End Sub
        Reloj.Start()
        Try
            Accion()
        Finally
            Reloj.Stop()
        End Try
    End Sub

    ''' <summary>The window's title and every text it shows (also the text a message box keeps in its fields).</summary>
    Public Shared Function Texto(ByVal f As Control) As String
        Dim t As String = f.Text
        For Each c As Control In f.Controls
            t &= vbLf & Texto(c)
        Next
        If TypeOf f Is Form Then
            For Each Campo In f.GetType.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
                If Campo.FieldType Is GetType(String) Then t &= vbLf & CStr(Campo.GetValue(f))
            Next
        End If
        Return t
    End Function

    ''' <summary>Presses the button whose text holds Texto (e.g. "Sí", "No", "OK").</summary>
    Public Shared Sub Pulsa(ByVal f As Form, ByVal Texto As String)
        For Each b In Botones(f)
            If b.Text.Replace("&", "").Contains(Texto) Then
                b.PerformClick()
                Return
            End If
        Next
        f.Close()
    End Sub

    ''' <summary>Answers a file dialog (open or save) with the file Ruta.</summary>
    Public Shared Sub Fichero(ByVal f As Form, ByVal Ruta As String)
        Dim Nombre = Todos(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
        Nombre.Text = Ruta
        CType(f.AcceptButton, Button).PerformClick()
    End Sub

    Private Shared Function Todos(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(h) {h}.Concat(Todos(h)))
    End Function

    Private Shared Function Botones(ByVal c As Control) As IEnumerable(Of Button)
        Dim l As New List(Of Button)
        For Each h As Control In c.Controls
            If TypeOf h Is Button Then l.Add(h)
            l.AddRange(Botones(h))
        Next
        Return l
    End Function
End Class

''' <summary>
''' The host's MDI window for the tests of the screens: it opens a form of the plug-in as the host does
''' (dcfg, dcn, dsc, OtrosParametros, its tab in tcFormularios, MdiParent, Show), and works it as a user:
''' types into the controls the form tags NBD:name and presses keys, through the keyboard messages.
''' </summary>
Public Class Anfitrion
    Inherits Form
    Public tcFormularios As New TabControl With {.Dock = DockStyle.Top, .Height = 24}
    Public Formulario As Object

    Public Sub New()
        IsMdiContainer = True
        StartPosition = FormStartPosition.Manual
        Bounds = New Drawing.Rectangle(0, 0, 1500, 950)
        Controls.Add(tcFormularios)
        Show()
    End Sub

    ''' <summary>Opens a form of the plug-in in this window and leaves it with the focus.</summary>
    Public Function Abre(Of T As {Form, New})(Optional ByVal OtrosParametros As String = "") As T
        Dim f As Object = New T
        f.dcfg = dcfg
        f.dcn = dcn
        f.dsc = dsc
        f.OtrosParametros = OtrosParametros
        tcFormularios.TabPages.Add(f.tp)
        f.MdiParent = Me
        f.Show()
        Activate()
        f.Activate()
        Formulario = f
        Espera()
        Return f
    End Function

    ''' <summary>The control tagged NBD:Campo on the open form.</summary>
    Public Function Campo(ByVal Nombre As String) As Control
        Return Formulario.clCab.colControles(Nombre)
    End Function

    ''' <summary>Goes to the control tagged NBD:Campo, types Texto over its text and presses Enter.</summary>
    Public Sub Escribe(ByVal Nombre As String, ByVal Texto As String)
        Dim c = Campo(Nombre)
        c.Focus()
        Espera()
        c.Text = Texto
        Pulsa(Keys.Enter)
    End Sub

    ''' <summary>Clicks the toolbar button named Nombre (e.g. "tlbExportarAExcel") on the open form.</summary>
    Public Sub PulsaBoton(ByVal Nombre As String)
        For Each Barra In Controles(Formulario).OfType(Of ToolBar)
            For Each b As ToolBarButton In Barra.Buttons
                If b.Name = Nombre Then GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Barra, {New ToolBarButtonClickEventArgs(b)})
            Next
        Next
        Espera()
    End Sub

    Private Shared Function Controles(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(h) {h}.Concat(Controles(h)))
    End Function

    ''' <summary>In a grid, goes to Columna (DataField or caption) of the current row, types Texto into the
    ''' cell's editor and presses Enter.</summary>
    Public Sub EscribeEnRejilla(ByVal Rejilla As DataGridView, ByVal Columna As String, ByVal Texto As String)
        Rejilla.Focus()
        Rejilla.CurrentCell = Rejilla.CurrentRow.Cells(Rejilla.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = Columna OrElse c.HeaderText = Columna).Index)
        Rejilla.BeginEdit(True)
        Rejilla.EditingControl.Text = Texto
        Pulsa(Keys.Enter)
    End Sub

    ''' <summary>In the lookup list that is open (a frmVDD*/frmVen* window), chooses with Enter the row whose
    ''' Columna holds Valor.</summary>
    Public Sub Elige(ByVal Columna As String, ByVal Valor As String)
        Dim Lista = Application.OpenForms.Cast(Of Form).Last(Function(f) f.Visible AndAlso f.GetType.GetMember("TDRejilla").Length > 0)
        Dim Rejilla As DataGridView = CallByName(Lista, "TDRejilla", CallType.Get)
        Rejilla.Focus()
        Rejilla.CurrentCell = Rejilla.Rows.Cast(Of DataGridViewRow).First(Function(r) Convert.ToString(CType(r.DataBoundItem, DataRowView)(Columna)) = Valor).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Pulsa(Keys.Enter)
    End Sub

    ''' <summary>Presses a key on the control that has the focus, as the keyboard does: each key message
    ''' goes through the control's PreProcessMessage and, when not taken there, to its window procedure.</summary>
    Public Shared Sub Pulsa(ByVal Tecla As Keys)
        Dim c = Enfocado()
        ' Enter, Esc, Backspace and Tab also give their character (WM_CHAR), as the keyboard does.
        Dim Caracter = {Keys.Enter, Keys.Escape, Keys.Back, Keys.Tab}.Contains(Tecla)
        For Each Mensaje In If(Caracter, {&H100, &H102, &H101}, {&H100, &H101})
            Dim m = Message.Create(c.Handle, Mensaje, New IntPtr(CInt(Tecla)), IntPtr.Zero)
            If Not c.PreProcessMessage(m) Then
                Dim Args As Object() = {m}
                GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, Args)
            End If
            If c.IsDisposed Then Exit For
        Next
        Espera()
    End Sub

    ''' <summary>The control that has the focus in the open windows.</summary>
    Public Shared Function Enfocado() As Control
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse
            Dim c As Control = f
            Do While c IsNot Nothing AndAlso Not c.Focused
                c = c.Controls.Cast(Of Control).FirstOrDefault(Function(h) h.ContainsFocus)
            Loop
            If c IsNot Nothing Then Return c
        Next
        Throw New InvalidOperationException("Ningún control tiene el foco")
    End Function

    ''' <summary>Lets the windows handle what is pending.</summary>
    Public Shared Sub Espera()
        For i = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub
End Class

''' <summary>What Anfitrion.Escribe can't type: a value put into a date or number editor.</summary>
Public Module Teclado
    ''' <summary>Goes to a control, puts Valor into it (the text of a text box, else its Value) and presses Enter.</summary>
    Public Sub Pon(ByVal c As Control, ByVal Valor As Object)
        c.Focus()
        Anfitrion.Espera()
        If TypeOf c Is TextBoxBase Then c.Text = Valor Else CObj(c).Value = Valor
        Anfitrion.Pulsa(Keys.Enter)
    End Sub
End Module

''' <summary>The lines grids in the tabs of a screen: a row made current, its button column clicked, a key pressed in it.</summary>
Public Module Rejillas
    ''' <summary>Brings forward the tab pages that hold the grid and makes current the cell of Fila under Columna (DataField or caption).</summary>
    Public Function Celda(ByVal g As DataGridView, ByVal Fila As Integer, ByVal Columna As String) As DataGridViewCell
        Muestra(g)
        g.CurrentCell = g.Rows(Fila).Cells(g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = Columna OrElse c.HeaderText = Columna).Index)
        Anfitrion.Espera()
        Return g.CurrentCell
    End Function

    ''' <summary>Brings forward the tab pages that hold the control (a grid, a button) and gives it the focus.</summary>
    Public Sub Muestra(ByVal g As Control)
        Dim p = g.Parent
        Do While p IsNot Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = p
            p = p.Parent
        Loop
        g.Focus()
        Anfitrion.Espera()
    End Sub

    ''' <summary>Clicks the button column captioned Titulo in a row.</summary>
    Public Sub PulsaBotonDeRejilla(ByVal g As DataGridView, ByVal Fila As Integer, ByVal Titulo As String)
        Dim c = Celda(g, Fila, Titulo)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {New DataGridViewCellEventArgs(c.ColumnIndex, Fila)})
        Anfitrion.Espera()
    End Sub

    ''' <summary>A key, with its modifiers, pressed in a grid (Insert adds a row, Ctrl+Delete deletes the current one).</summary>
    Public Sub PulsaEnRejilla(ByVal g As DataGridView, ByVal Tecla As Keys)
        Muestra(g)
        GetType(DataGridView).GetMethod("ProcessDataGridViewKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {New KeyEventArgs(Tecla)})
        Anfitrion.Espera()
    End Sub
End Module

''' <summary>The server's service (ITaltatecSociosNR) on this machine over .NET Remoting, as the host publishes it.</summary>
Public Module Servicio
    Private Arrancado As Boolean

    Public Sub Arranca()
        dcfg.ServidorActivo.Servidor = "127.0.0.1"
        dcfg.ServidorActivo.Puerto = CInt(Puerto) + 5000
        dcfg.ConstantesCliente.NombreServicio = "TaltatecSocios"
        If Arrancado Then Return
        ProcesosServidorTaltatecSocios.ProcesosServidorTaltatecSocios.BaseDatos = dcn.BasesDatos(0)
        Dim Propiedades As New Hashtable From {{"name", "pruebas"}, {"port", dcfg.ServidorActivo.Puerto}, {"bindTo", "127.0.0.1"}}
        Runtime.Remoting.Channels.ChannelServices.RegisterChannel(New Runtime.Remoting.Channels.Tcp.TcpChannel(Propiedades, New Runtime.Remoting.Channels.BinaryClientFormatterSinkProvider,
            New Runtime.Remoting.Channels.BinaryServerFormatterSinkProvider With {.TypeFilterLevel = Runtime.Serialization.Formatters.TypeFilterLevel.Full}), False)
        Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(ProcesosServidorTaltatecSocios.ProcesosServidorTaltatecSocios), "TaltatecSocios", Runtime.Remoting.WellKnownObjectMode.Singleton)
        Arrancado = True
    End Sub
End Module
