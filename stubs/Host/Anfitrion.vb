' Stand-in for the maker's host program, which can't be had. It does what that host does for the
' plug-in: reads its settings, builds the configuration, connection and session data, hosts the
' server's service (ITaltatecSociosNR) on this machine over .NET Remoting, and shows an MDI window
' whose TabControl tcFormularios holds a tab per open form, with a menu that opens each form of the
' plug-in and calls each of its procedures.
Imports System.IO
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.Runtime.Serialization.Formatters
Imports ProcesosClienteTaltatecSocios

Public Class Anfitrion
    Inherits Form

    Private Shared ReadOnly Formularios As String() = {"frmSocios", "frmCuotas", "frmGeneracionRecibosOrdinarios", "frmEnvioRecibosABanco",
        "frmDevolucionRecibos", "frmPasarAlCobro", "frmPonerCobrosDirectosPendientes", "frmPonerRecibosPagados", "frmComunicacionesDeRecibos",
        "frmBajaSocios", "frmRecibos", "frmSelecEntidades", "frmBancos", "frmEnumeraciones", "frmMunicipios", "frmOrganosDirectivos",
        "frmGruposUsuarios", "frmUsuarios", "frmPermisos", "frmPlantillas", "frmCuentasCorreo"}

    ' The plug-in reaches this control late-bound (FormularioPadre.tcFormularios).
    Public WithEvents tcFormularios As New TabControl With {.Dock = DockStyle.Top, .Height = 24, .Visible = False}
    Private dcfg As New tsl5.Datos.DatosConfiguracionCliente
    Private dcn As New tsl5.Datos.DatosConexionCliente
    Private dsc As New tsl5.Datos.DatosSesionCliente
    Private ReadOnly Vigilados As New HashSet(Of Form)

    Public Shared Sub Main(ByVal Argumentos As String())
        Dim Ajustes As String = If(Argumentos.Length > 0, Argumentos(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Anfitrion.ini"))
        ' An error raised in a screen is shown and the program goes on, as the maker's host does for its plug-ins.
        AddHandler Application.ThreadException, Sub(s, e) MsgBox(e.Exception.Message, MsgBoxStyle.Exclamation, "Error")
        Application.Run(New Anfitrion(Ajustes))
    End Sub

    Public Sub New(ByVal FicheroAjustes As String)
        Dim a As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each Linea As String In File.ReadAllLines(FicheroAjustes)
            If Linea.Contains("=") AndAlso Not Linea.StartsWith("#") Then a(Linea.Split("="c)(0).Trim) = Linea.Substring(Linea.IndexOf("="c) + 1).Trim
        Next
        dcn.BasesDatos.Add(New tsl5.Datos.BBDD With {.Servidor = a("Servidor"), .Puerto = CInt(a("Puerto")), .DataBase = a("BaseDatos"), .Usuario = a("Usuario"), .Password = a("Password")})
        dsc.idUsuario = CInt(a("idUsuario"))
        dcfg.ServidorActivo.Servidor = a("ServidorServicio")
        dcfg.ServidorActivo.Puerto = CInt(a("PuertoServicio"))
        dcfg.ConstantesCliente.NombreServicio = a("NombreServicio")
        dcfg.ConstantesCliente.RutaTmp = a("RutaTmp")
        Directory.CreateDirectory(dcfg.ConstantesCliente.RutaTmp)

        ' The server's service, on this machine.
        ProcesosServidorTaltatecSocios.ProcesosServidorTaltatecSocios.BaseDatos = dcn.BasesDatos(0)
        Dim Propiedades As New Hashtable From {{"name", "servidor"}, {"port", dcfg.ServidorActivo.Puerto}, {"bindTo", dcfg.ServidorActivo.Servidor}}
        ChannelServices.RegisterChannel(New TcpChannel(Propiedades, New BinaryClientFormatterSinkProvider, New BinaryServerFormatterSinkProvider With {.TypeFilterLevel = TypeFilterLevel.Full}), False)
        RemotingConfiguration.RegisterWellKnownServiceType(GetType(ProcesosServidorTaltatecSocios.ProcesosServidorTaltatecSocios), dcfg.ConstantesCliente.NombreServicio, WellKnownObjectMode.Singleton)

        Text = "Socios"
        IsMdiContainer = True
        StartPosition = FormStartPosition.Manual
        Bounds = Screen.PrimaryScreen.WorkingArea
        Dim Menu As New MenuStrip
        Dim mFormularios As New ToolStripMenuItem("Formularios")
        For Each Nombre As String In Formularios
            Dim Tipo As Type = GetType(ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios).Assembly.GetType("ProcesosClienteTaltatecSocios." & Nombre)
            If Tipo IsNot Nothing Then mFormularios.DropDownItems.Add(Nombre, Nothing, Sub() AbreFormulario(Tipo))
        Next
        Dim mProcedimientos As New ToolStripMenuItem("Procedimientos")
        mProcedimientos.DropDownItems.Add("InformeGlobal", Nothing, Sub() ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios.InformeGlobal(dcn))
        mProcedimientos.DropDownItems.Add("InformeDevueltosPendientes", Nothing, Sub() ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios.InformeDevueltosPendientes(dcn))
        mProcedimientos.DropDownItems.Add("RecalculaIBAN", Nothing, Sub() ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios.RecalculaIBAN(dcn))
        mProcedimientos.DropDownItems.Add("AbrirSocios", Nothing, Sub() ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios.AbrirSocios())
        mProcedimientos.DropDownItems.Add("Salir", Nothing, Sub() ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios.Salir(Me, dcfg, dcn, ""))
        Menu.Items.Add(mFormularios)
        Menu.Items.Add(mProcedimientos)
        Controls.Add(tcFormularios)
        Controls.Add(Menu)
        MainMenuStrip = Menu
    End Sub

    ' As the plug-in opens its own child forms (frmSocios.Carga.vb): fields, tab, MdiParent, Show.
    Private Sub AbreFormulario(ByVal Tipo As Type)
        Dim f As Object = Activator.CreateInstance(Tipo)
        f.dcfg = dcfg
        f.dcn = dcn
        f.dsc = dsc
        f.OtrosParametros = ""
        tcFormularios.TabPages.Add(f.tp)
        tcFormularios.SelectedTab = f.tp
        tcFormularios.Visible = True
        f.MdiParent = Me
        f.Show()
    End Sub

    ' Each tab brings its form to the front; a closed form takes its tab with it.
    Private Sub tcFormularios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tcFormularios.SelectedIndexChanged
        For Each f As Form In MdiChildren
            If Pestana(f) Is tcFormularios.SelectedTab AndAlso f IsNot ActiveMdiChild Then f.Activate()
        Next
    End Sub

    Private Sub Anfitrion_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        Dim f As Form = ActiveMdiChild
        If f Is Nothing Then Return
        If Pestana(f) IsNot Nothing Then tcFormularios.SelectedTab = Pestana(f)
        If Vigilados.Add(f) Then AddHandler f.FormClosed, Sub()
                                                             If Pestana(f) IsNot Nothing Then tcFormularios.TabPages.Remove(Pestana(f))
                                                             Vigilados.Remove(f)
                                                         End Sub
    End Sub

    Private Shared Function Pestana(ByVal f As Form) As TabPage
        Dim Campo = f.GetType.GetField("tp")
        Return If(Campo Is Nothing, Nothing, TryCast(Campo.GetValue(f), TabPage))
    End Function

End Class
