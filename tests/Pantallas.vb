Imports System.IO
Imports System.Reflection
Imports MySql.Data.MySqlClient

''' <summary>A host window as the plug-in expects it: MDI, with a public tcFormularios.</summary>
Public Class Principal
    Inherits Form
    Public tcFormularios As New TabControl

    Public Sub New()
        IsMdiContainer = True
        Controls.Add(tcFormularios)
    End Sub
End Class

''' <summary>
''' Opens the plug-in's screens as the host does (by name; fields dcfg/dcn/dsc/OtrosParametros, its tp
''' in tcFormularios, MdiParent, Show) and works their controls: function keys, toolbar buttons, grid
''' cells, file dialogs.
''' </summary>
Public Module Pantallas

    Sub New()
        ' Files the screens open (Process.Start) go to xdg-open, which with no desktop would fall back
        ' on a console browser; a harmless browser keeps the runs free of it.
        Environment.SetEnvironmentVariable("BROWSER", "true")
    End Sub

    ''' <summary>Loads a file of test data (tests/datos) on top of the test database.</summary>
    Public Sub CargaDatos(ByVal Fichero As String)
        Dim b = dcn.BasesDatos(0)
        Using cn As New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(b.Servidor, b.DataBase, b.Usuario, b.Password, b.Puerto, 60) & ";AllowUserVariables=True")
            cn.Open()
            Call New MySqlScript(cn, File.ReadAllText(Path.Combine(Raiz, "tests", "datos", Fichero))).Execute()
        End Using
    End Sub

    Private ReadOnly Abiertas As New List(Of Form)

    Public Function Abre(ByVal Nombre As String, Optional ByVal Antes As Action(Of Object) = Nothing) As Form
        Dim Tipo = GetType(ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios).Assembly.GetType("ProcesosClienteTaltatecSocios." & Nombre, True)
        Dim p As New Principal
        Abiertas.Add(p)
        p.Show()
        Dim f As Object = Activator.CreateInstance(Tipo)
        f.dcfg = dcfg
        f.dcn = dcn
        f.dsc = dsc
        f.OtrosParametros = ""
        If Antes IsNot Nothing Then Antes(f)
        p.tcFormularios.TabPages.Add(f.tp)
        f.MdiParent = p
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Closes the host windows opened, with their screens.</summary>
    Public Sub CierraPantallas()
        For Each p In Abiertas
            p.Dispose()
        Next
        Abiertas.Clear()
    End Sub

    ''' <summary>A control or field of the screen, also a Friend one.</summary>
    Public Function Miembro(ByVal f As Object, ByVal Nombre As String) As Object
        Const b = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase
        Dim p = f.GetType.GetProperty(Nombre, b)
        Return If(p IsNot Nothing, p.GetValue(f), f.GetType.GetField(Nombre, b).GetValue(f))
    End Function

    ''' <summary>A function key pressed on the screen.</summary>
    Public Sub Pulsa(ByVal f As Form, ByVal Tecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {New KeyEventArgs(Tecla)})
        Application.DoEvents()
    End Sub

    ''' <summary>A click on a button of the screen's toolbar (ucBarraGenerica).</summary>
    Public Sub Boton(ByVal f As Form, ByVal Nombre As String)
        Dim Barra As ToolBar = Miembro(Miembro(f, "tlbBarraGenerica"), "tbGenerico")
        Dim b = Barra.Buttons.Cast(Of ToolBarButton).First(Function(x) x.Name = Nombre)
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Barra, {New ToolBarButtonClickEventArgs(b)})
        Application.DoEvents()
    End Sub

    ''' <summary>The rows the screen's grid holds.</summary>
    Public Function Filas(ByVal f As Object) As DataTable
        Return CType(f.TDRejilla.DataSource, DataView).Table
    End Function

    ''' <summary>Sets a cell of the grid's row whose Columna contains Texto, as an edit of that row.</summary>
    Public Sub PonCelda(ByVal f As Object, ByVal Columna As String, ByVal Texto As String, ByVal Celda As String, ByVal Valor As Object)
        Dim g As C1.Win.C1TrueDBGrid.C1TrueDBGrid = f.TDRejilla
        Dim r = g.Rows.Cast(Of DataGridViewRow).First(Function(x) CType(x.DataBoundItem, DataRowView)(Columna).ToString.Contains(Texto))
        g.CurrentCell = r.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        g.Columns(Celda).Value = Valor
    End Sub

    ''' <summary>Answers a file dialog with Ruta.</summary>
    Public Function EligeFichero(ByVal Ruta As String) As Action(Of Form)
        Return Sub(d)
                   Dim Nombre = Todos(d).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   Nombre.Text = Ruta
                   CType(d.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    Private Function Todos(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(h) {h}.Concat(Todos(h)))
    End Function

    ''' <summary>The newest file of the temp folder with that extension written since Desde.</summary>
    Public Function FicheroTemporal(ByVal Extension As String, ByVal Desde As Date) As String
        Return New DirectoryInfo(Path.GetTempPath).GetFiles("*." & Extension).Where(Function(x) x.LastWriteTime >= Desde).
            OrderByDescending(Function(x) x.LastWriteTime).Select(Function(x) x.FullName).FirstOrDefault
    End Function

End Module
