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
        ''' <summary>The row changed since it was last checked (AntesActualizarFila).</summary>
        Private _filaTocada As DataRow
        Private _editada As C1DataColumn
        Private _valorEditado As Object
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
            If Not Propone(Columna, Valor) Then Return False
            Columna.Value = Valor
            Cambiada(Columna)
            Return True
        End Function

        ''' <summary>AntesActualizarColumna for a proposed value, which the handler may change; False when refused.</summary>
        Private Function Propone(Columna As C1DataColumn, ByRef Valor As Object) As Boolean
            Dim anterior = Columna.Value
            Dim cancelar As Boolean
            Columna.Propuesto = Valor
            Columna.EnPropuesta = True
            Try
                RaiseEvent AntesActualizarColumna(Me, Columna, anterior, cancelar)
            Finally
                Columna.EnPropuesta = False
            End Try
            Valor = Columna.Propuesto
            Return Not cancelar
        End Function

        Private Sub Cambiada(Columna As C1DataColumn)
            _filaTocada = FilaActual(False).Row
            Nuevas.Remove(_filaTocada)
            RaiseEvent DespuesActualizarColumna(Me, Columna)
        End Sub

        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            Dim d = DesplegableActual()
            If d IsNot Nothing AndAlso d.AbrirAlPresionarTecla Then
                e.Cancel = True
                BeginInvoke(New Action(Sub() AbreDesplegable(d)))
                Return
            End If
            Dim c = ColumnaDe(e.ColumnIndex)
            Dim cancelar As Boolean
            ' A check box is asked about once a click (or the space bar) has changed it (PreguntaCasilla).
            If c IsNot Nothing AndAlso Not TypeOf Rows(e.RowIndex).Cells(e.ColumnIndex) Is DataGridViewCheckBoxCell Then RaiseEvent AntesEditarColumna(Me, c, cancelar)
            e.Cancel = cancelar
            MyBase.OnCellBeginEdit(e)
        End Sub

        Protected Overrides Sub OnCellContentClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            PreguntaCasilla()
        End Sub

        ''' <summary>A check box the user has just changed: AntesEditarColumna sees its new value; a refusal puts the old one back.</summary>
        Private Sub PreguntaCasilla()
            Dim celda = TryCast(CurrentCell, DataGridViewCheckBoxCell)
            Dim c = If(celda Is Nothing, Nothing, ColumnaDe(celda.ColumnIndex))
            If c Is Nothing OrElse Not IsCurrentCellInEditMode OrElse Equals(celda.EditedFormattedValue, celda.FormattedValue) Then Return
            Dim cancelar As Boolean
            c.Propuesto = celda.EditedFormattedValue
            c.EnPropuesta = True
            Try
                RaiseEvent AntesEditarColumna(Me, c, cancelar)
            Finally
                c.EnPropuesta = False
            End Try
            If Not cancelar Then Return
            ' The cell shows its value again, not the refused change.
            celda.EditingCellValueChanged = False
            CancelEdit()
            InvalidateCell(celda)
        End Sub

        Protected Overrides Sub OnCellValidating(e As DataGridViewCellValidatingEventArgs)
            MyBase.OnCellValidating(e)
            _editada = Nothing
            Dim c = ColumnaDe(e.ColumnIndex)
            Dim fila = FilaActual(False)
            If c Is Nothing OrElse fila Is Nothing OrElse c.DataField = "" OrElse Not IsCurrentCellInEditMode OrElse
               Convert.ToString(e.FormattedValue) = Convert.ToString(CurrentCell.FormattedValue) Then Return
            Dim tipo = fila.Row.Table.Columns(c.DataField).DataType
            Dim nuevo As Object = e.FormattedValue
            Try
                If TypeOf nuevo Is String AndAlso nuevo = "" AndAlso tipo IsNot GetType(String) Then nuevo = DBNull.Value Else nuevo = Convert.ChangeType(nuevo, tipo)
            Catch ex As Exception
                MsgBox("Valor no válido para " & c.Caption, MsgBoxStyle.Exclamation)
                e.Cancel = True
                Return
            End Try
            If Not Propone(c, nuevo) Then
                e.Cancel = True
                Return
            End If
            _editada = c
            _valorEditado = nuevo
        End Sub

        Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            Dim c = _editada
            _editada = Nothing
            If c Is Nothing OrElse ColumnaDe(e.ColumnIndex) IsNot c Then Return
            ' The value accepted in OnCellValidating (maybe changed by AntesActualizarColumna) is the one stored.
            If Not Equals(c.Value, _valorEditado) Then c.Value = _valorEditado
            Cambiada(c)
        End Sub

        ''' <summary>Leaving a changed row: AntesActualizarFila and the required columns. An added row left untouched is dropped.</summary>
        Protected Overrides Function ValidaFila(Indice As Integer) As Boolean
            If Indice < 0 OrElse Indice >= Rows.Count Then Return True
            Dim fila = TryCast(Rows(Indice).DataBoundItem, DataRowView)
            If fila Is Nothing Then Return True
            If fila.Row IsNot _filaTocada Then
                If Nuevas.Contains(fila.Row) Then BeginInvoke(New Action(Sub() If Nuevas.Remove(fila.Row) AndAlso fila.Row IsNot _filaTocada Then fila.Delete()))
                Return True
            End If
            Dim cancelar As Boolean
            FilaEnCurso = fila
            Try
                RaiseEvent AntesActualizarFila(Me, cancelar)
            Finally
                FilaEnCurso = Nothing
            End Try
            If Not cancelar Then
                For Each campo In Lista(CamposObligatorios)
                    If fila.Row.Table.Columns.Contains(campo) AndAlso Convert.ToString(fila(campo)).Trim = "" Then
                        MsgBox("Falta " & campo & " en la línea", MsgBoxStyle.Exclamation)
                        cancelar = True
                        Exit For
                    End If
                Next
            End If
            If Not cancelar Then
                _filaTocada = Nothing
                Nuevas.Remove(fila.Row)
            End If
            Return Not cancelar
        End Function

        ''' <summary>Deletes the current row: AntesEliminar, then DespuesEliminar.</summary>
        Public Overrides Sub Delete()
            If FilaActual(False) Is Nothing Then Return
            Dim cancelar As Boolean
            RaiseEvent AntesEliminar(Me, cancelar)
            If cancelar Then Return
            If FilaActual(False).Row Is _filaTocada Then _filaTocada = Nothing
            MyBase.Delete()
            RaiseEvent DespuesEliminar(Me)
        End Sub

        Protected Overrides Function EsUsual(c As DataGridViewColumn) As Boolean
            Dim dc As C1DataColumn = c.Tag
            Return MyBase.EsUsual(c) AndAlso Not Lista(CamposNoUsuales).Any(Function(x) String.Equals(x, dc.DataField, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(x, dc.Caption, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>Items of a list of columns separated by | or ,.</summary>
        Friend Shared Function Lista(Texto As String) As String()
            Return If(Texto, "").Split({"|"c, ","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) x.Trim).ToArray
        End Function
    End Class

End Namespace
