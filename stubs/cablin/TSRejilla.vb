' Stand-in for the maker's cablin library (not to be had): the lines grid of the screens. It is the
' C1TrueDBGrid stand-in plus the framework's properties (read by clCabLin: CadenaSQL, CadenaOrder,
' Campos*, SoloLectura, NoActualizarBD, ...) and its events around editing, deleting and loading.
Imports System.Data.Common
Imports C1.Win.C1TrueDBGrid
Imports MySql.Data.MySqlClient

Namespace cablin

    Public Class TSRejilla
        Inherits C1TrueDBGrid

        Private _soloLectura As Boolean
        Private _editada As C1DataColumn
        ''' <summary>The drop-downs that fill columns of this grid (tsDropDown.Rejilla).</summary>
        Friend Desplegables As New List(Of tsDropDown)

        Public Event AntesEditarColumna(sender As Object, e As C1DataColumn, ByRef Cancelar As Boolean)
        Public Event AntesActualizarColumna(sender As Object, e As C1DataColumn, ByRef ValorAnterior As Object, ByRef Cancelar As Boolean)
        Public Event DespuesActualizarColumna(sender As Object, e As C1DataColumn)
        Public Event AntesActualizarFila(sender As Object, ByRef Cancelar As Boolean)
        Public Event AntesEliminar(sender As Object, ByRef Cancelar As Boolean)
        Public Event DespuesEliminar(sender As Object)
        Public Event DespuesFillSchema(ByRef Adaptador As DbDataAdapter, ByRef Datos As DataSet)
        Public Event DespuesFill(ByRef Adaptador As DbDataAdapter, ByRef Datos As DataSet)
        Public Event RetornaValorManual(ByRef Adaptador As DbDataAdapter, ByRef Columnas As C1DataColumnCollection, ByRef ValorRetorno As Object)

        ''' <summary>Query of the lines (without the link to the header); empty: all of the lines table.</summary>
        Public Property CadenaSQL As String
        ''' <summary>ORDER BY clause added after the link to the header.</summary>
        Public Property CadenaOrder As String
        ''' <summary>Key column used to update and delete rows (else the table's primary key).</summary>
        Public Property CampoIndiceConstruyeComando As String
        Public Property CampoOrden As String
        Public Property CamposEnMayusculas As String
        Public Property CamposNoUsuales As String
        Public Property CamposNumericos As String
        ''' <summary>Columns that must have a value, separated by | or ,.</summary>
        Public Property CamposObligatorios As String
        Public Property CamposSinEnter As String
        ''' <summary>Columns whose values can't repeat among the rows, separated by | or ,.</summary>
        Public Property CamposUnicos As String
        Public Property CancelarTeclaFuncion As Boolean
        Public Property ColoresPredeterminados As Boolean
        Public Property ComandoActualizar As MySqlCommand
        Public Property ComandoEliminar As MySqlCommand
        Public Property ComandoInsertar As MySqlCommand
        Public Property Conexion As MySqlConnection
        ''' <summary>Name of the lines in messages.</summary>
        Public Property DescripcionLinea As String
        Public Property EliminandoLinea As Boolean
        Public Property MarqueePersonalizado As Boolean
        ''' <summary>The lines are never written to the database.</summary>
        Public Property NoActualizarBD As Boolean
        Public Property OptimizarFiltro As Boolean
        Public Property PrimeraColumnaUsual As Integer
        Public Property UltimaColumnaUsual As Integer
        Public Property RejillaFija As Boolean
        ''' <summary>While the grid has rows, the header can't be deleted.</summary>
        Public Property RestriccionesAEliminar As String

        ''' <summary>Read-only lines, never written to the database.</summary>
        Public Property SoloLectura As Boolean
            Get
                Return _soloLectura
            End Get
            Set(v As Boolean)
                _soloLectura = v
                If v Then AllowUpdate = False : AllowAddNew = False : AllowDelete = False
            End Set
        End Property

        Friend Sub LanzaDespuesFillSchema(Adaptador As DbDataAdapter, Datos As DataSet)
            RaiseEvent DespuesFillSchema(Adaptador, Datos)
        End Sub

        Friend Sub LanzaDespuesFill(Adaptador As DbDataAdapter, Datos As DataSet)
            RaiseEvent DespuesFill(Adaptador, Datos)
        End Sub

        Friend Sub LanzaRetornaValorManual(Adaptador As DbDataAdapter, ByRef Valor As Object)
            RaiseEvent RetornaValorManual(Adaptador, Columns, Valor)
        End Sub

        ''' <summary>The drop-down serving the current column, if any.</summary>
        Friend Function DesplegableActual() As tsDropDown
            If CurrentCell Is Nothing Then Return Nothing
            Dim c = ColumnaDe(CurrentCell.ColumnIndex)
            Return Desplegables.FirstOrDefault(Function(d) c IsNot Nothing AndAlso (String.Equals(d.ColumnaEnlazada, c.DataField, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(d.ColumnaEnlazada, c.Caption, StringComparison.OrdinalIgnoreCase)))
        End Function

        ''' <summary>Drops the list of the current cell's drop-down under the cell.</summary>
        Friend Sub AbreDesplegable(d As tsDropDown)
            If Not AllowUpdate OrElse CurrentCell Is Nothing Then Return
            If d.Parent IsNot Me Then Controls.Add(d)
            d.Bounds = GetCellDisplayRectangle(CurrentCell.ColumnIndex, CurrentCell.RowIndex, False)
            d.Text = Convert.ToString(CurrentCell.FormattedValue)
            d.OpenDropDown()
        End Sub

        ''' <summary>Puts a value into a column of the current row as an edit by the user would.</summary>
        Friend Function AsignaValor(Columna As C1DataColumn, Valor As Object) As Boolean
            Dim anterior = Columna.Value
            Dim cancelar As Boolean
            Columna.Propuesto = Valor
            Columna.EnPropuesta = True
            Try
                RaiseEvent AntesActualizarColumna(Me, Columna, anterior, cancelar)
            Finally
                Columna.EnPropuesta = False
            End Try
            If cancelar Then Return False
            Columna.Value = Columna.Propuesto
            RaiseEvent DespuesActualizarColumna(Me, Columna)
            Return True
        End Function

        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            Dim d = DesplegableActual()
            If d IsNot Nothing AndAlso d.AbrirAlPresionarTecla Then
                e.Cancel = True
                BeginInvoke(New Action(Sub() AbreDesplegable(d)))
                Return
            End If
            Dim c = ColumnaDe(e.ColumnIndex)
            Dim cancelar As Boolean
            If c IsNot Nothing Then RaiseEvent AntesEditarColumna(Me, c, cancelar)
            e.Cancel = cancelar
            MyBase.OnCellBeginEdit(e)
        End Sub

        Protected Overrides Sub OnCellValidating(e As DataGridViewCellValidatingEventArgs)
            MyBase.OnCellValidating(e)
            Dim c = ColumnaDe(e.ColumnIndex)
            If c Is Nothing OrElse Not IsCurrentCellInEditMode OrElse Not IsCurrentCellDirty Then Return
            Dim fila = FilaActual(False)
            If fila Is Nothing OrElse c.DataField = "" Then Return
            Dim tipo = fila.Row.Table.Columns(c.DataField).DataType
            Dim nuevo As Object = e.FormattedValue
            Try
                If TypeOf nuevo Is String AndAlso nuevo = "" AndAlso tipo IsNot GetType(String) Then nuevo = DBNull.Value Else nuevo = Convert.ChangeType(nuevo, tipo)
            Catch ex As Exception
                MsgBox("Valor no válido para " & c.Caption, MsgBoxStyle.Exclamation)
                e.Cancel = True
                Return
            End Try
            ' The edit is taken over here: the value goes into the row through AsignaValor.
            CancelEdit()
            EndEdit()
            AsignaValor(c, nuevo)
        End Sub

        Protected Overrides Sub OnRowValidating(e As DataGridViewCellCancelEventArgs)
            MyBase.OnRowValidating(e)
            If e.RowIndex < 0 OrElse e.RowIndex >= Rows.Count Then Return
            Dim fila = TryCast(Rows(e.RowIndex).DataBoundItem, DataRowView)
            If fila Is Nothing OrElse Not (fila.IsNew OrElse fila.IsEdit) Then Return
            Dim cancelar As Boolean
            RaiseEvent AntesActualizarFila(Me, cancelar)
            If Not cancelar Then
                For Each campo In Lista(CamposObligatorios)
                    If fila.Row.Table.Columns.Contains(campo) AndAlso Convert.ToString(fila(campo)).Trim = "" Then
                        MsgBox("Falta " & campo & " en la línea", MsgBoxStyle.Exclamation)
                        cancelar = True
                        Exit For
                    End If
                Next
            End If
            e.Cancel = cancelar
        End Sub

        Protected Overrides Sub OnUserDeletingRow(e As DataGridViewRowCancelEventArgs)
            MyBase.OnUserDeletingRow(e)
            Dim cancelar As Boolean
            CurrentCell = e.Row.Cells.Cast(Of DataGridViewCell).FirstOrDefault(Function(x) x.Visible)
            RaiseEvent AntesEliminar(Me, cancelar)
            e.Cancel = cancelar
        End Sub

        Protected Overrides Sub OnUserDeletedRow(e As DataGridViewRowEventArgs)
            MyBase.OnUserDeletedRow(e)
            RaiseEvent DespuesEliminar(Me)
        End Sub

        ''' <summary>Items of a list of columns separated by | or ,.</summary>
        Friend Shared Function Lista(Texto As String) As String()
            Return If(Texto, "").Split({"|"c, ","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) x.Trim).ToArray
        End Function
    End Class

End Namespace
