' Stand-in for the maker's cablin library (not to be had): a lookup window (a frmVDD* drop-down or a
' frmVen* modal window) filled from a query, whose chosen row gives back a value.
Imports System.Reflection
Imports C1.Win.C1Input
Imports MySql.Data.MySqlClient

Namespace cablin

    Public Class clVentana

        ''' <summary>Value chosen in a modal window ("" when none).</summary>
        Public sValorRetorno As String = ""

        Private ReadOnly clCab As clCabLin
        Private ReadOnly Formulario As Form
        Private ReadOnly Conexion As MySqlConnection
        Private ReadOnly Campos, Tablas, Orden, Condicion, CampoRetorno As String
        Private Adaptador As MySqlDataAdapter
        Private WithEvents Rejilla As TSRejilla
        Private WithEvents Desplegado As DropDownForm

        Public Sub New(clCab As clCabLin, Campo As String, Formulario As Form, Conexion As MySqlConnection, Optional Campos As String = "*", Optional Tablas As String = "",
                       Optional Orden As String = "", Optional Condicion As String = "", Optional CampoRetorno As String = "", Optional p10 As Boolean = False, Optional Desplegable As tsDropDown = Nothing)
            Me.clCab = clCab
            Me.Formulario = Formulario
            Me.Conexion = Conexion
            Me.Campos = If(Campos = "", "*", Campos)
            Me.Tablas = Tablas
            Me.Orden = Orden
            Me.Condicion = Condicion
            Me.CampoRetorno = CampoRetorno
            Rejilla = CallByName(Formulario, "TDRejilla", CallType.Get)
            Desplegado = TryCast(Formulario, DropDownForm)
            For Each nombre In {"clven", "clcab"}
                Dim f = Formulario.GetType.GetField(nombre, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If f IsNot Nothing Then f.SetValue(Formulario, If(nombre = "clven", CObj(Me), clCab))
            Next
        End Sub

        ''' <summary>Fills the window's grid with the query, plus the text filter when given.</summary>
        Private Sub Carga(Optional Columnas As String() = Nothing, Optional Texto As String = "")
            Dim sql = "SELECT " & Campos & " FROM " & Tablas
            Dim filtros As New List(Of String)
            If Condicion <> "" Then filtros.Add("(" & Condicion & ")")
            If Texto <> "" Then filtros.Add("(" & String.Join(" OR ", Columnas.Select(Function(c) c & " LIKE @texto")) & ")")
            If filtros.Count > 0 Then sql &= " WHERE " & String.Join(" AND ", filtros)
            If Orden <> "" Then sql &= " ORDER BY " & Orden
            Adaptador = New MySqlDataAdapter(sql, Conexion)
            Adaptador.SelectCommand.Parameters.AddWithValue("@texto", "%" & Texto & "%")
            Dim t As New DataTable
            Adaptador.Fill(t)
            Rejilla.SetDataBinding(t.DefaultView, "", True)
        End Sub

        ''' <summary>Re-queries keeping the rows where any of the columns contains the text.</summary>
        Public Sub Filtrar(Columnas As String(), Texto As String, p3 As Boolean)
            Carga(Columnas, Texto)
        End Sub

        ''' <summary>Shows the window modally; sValorRetorno then holds the chosen value.</summary>
        Public Sub Abre_Ventana(p1 As String, p2 As String)
            sValorRetorno = ""
            Carga()
            Formulario.ShowDialog()
        End Sub

        Private Sub Desplegado_Open(sender As Object, e As EventArgs) Handles Desplegado.Open
            Carga()
        End Sub

        Private Sub Desplegado_KeyDown(sender As Object, e As KeyEventArgs) Handles Desplegado.KeyDown
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                Elige()
            ElseIf e.KeyCode = Keys.Down AndAlso Not Rejilla.Focused Then
                Rejilla.Focus()
            End If
        End Sub

        Private Sub Rejilla_DoubleClick(sender As Object, e As EventArgs) Handles Rejilla.DoubleClick
            Elige()
        End Sub

        ''' <summary>Takes the current row's value (CampoRetorno, or what RetornaValorManual gives) back to the owner.</summary>
        Private Sub Elige()
            If Rejilla.FilaActual(False) Is Nothing Then Return
            Dim valor As Object = If(CampoRetorno <> "", Rejilla.Columns(CampoRetorno).Value, DBNull.Value)
            If CampoRetorno = "" Then Rejilla.LanzaRetornaValorManual(Adaptador, valor)
            Dim vacio = valor Is Nothing OrElse IsDBNull(valor)
            If Desplegado IsNot Nothing Then
                Dim propietario = Desplegado.OwnerControl
                Desplegado.CloseDropDown()
                If Not vacio Then clCab.AsignaDesdeVentana(propietario, valor)
            Else
                If Not vacio Then sValorRetorno = valor.ToString
                Formulario.Close()
            End If
        End Sub

    End Class

End Namespace
