' Stand-in for ComponentOne's C1.Win.C1TrueDBGrid (not to be had): a data grid on WinForms'
' DataGridView with C1's column objects (Columns("x").Value/.Text of the current row), its layout
' resource (PropBag), SetDataBinding, UpdateData, Delete, ButtonClick/OnAddNew/Error and ExportToPDF
' (a real PDF of the grid's rows through PDFsharp).
'
' PropBag format (the grid's column layout; a plain string resource "<grid>.PropBag" in the form's
' .resx). One line per column shown, in display order, fields separated by "|":
'     DataField|Caption|Width|Options
'   DataField  column of the bound data; empty for a button column with no data behind it
'   Caption    header text; empty means the DataField. Columns("x") finds a column by DataField or Caption
'   Width      in pixels; empty or 0 means automatic
'   Options    letters in any order: B = button column (its Caption is the name ButtonClick reports,
'              e.g. "Ver Detalles"; the button shows the data value, or the Caption when there is no
'              DataField), O = hidden, L = read-only
'   Empty lines and lines starting with # are skipped.
' Example:   Codigo|Código|90|
'            Descripcion|Descripción|300|
'            oculto||0|O
'            |Ver Detalles|90|B
' Data columns the bag does not list are not shown, but Columns("x") still reaches them. With no
' PropBag (Nothing or ""), every data column is shown with its name as caption.
Imports System.ComponentModel
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace C1.Win.C1TrueDBGrid

    Public Enum MarqueeEnum
        DottedCellBorder
        HighlightRow
        NoMarquee
        HighlightCell
        FloatingEditor
    End Enum

    Public Enum LineStyleEnum
        [Single]
    End Enum

    Public Enum TabActionEnum
        ColumnNavigation
        GridNavigation
    End Enum

    Public Enum CellTipEnum
        Floating
    End Enum

    Public Class GridLines
        Public Property Color As Color
        Public Property Style As LineStyleEnum
    End Class

    Public Class PrintInfo
        Public Property PageSettings As System.Drawing.Printing.PageSettings
    End Class

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    Public Class Style
        Public Property BackgroundImage As Image
    End Class

    ''' <summary>A column of the grid: DataField, Caption and the current row's Value/Text.</summary>
    Public Class C1DataColumn
        Friend Grid As C1TrueDBGrid
        Friend Boton As Boolean
        Friend Oculta As Boolean
        Friend SoloLectura As Boolean
        Friend Ancho As Integer
        ''' <summary>Number format lent by a C1NumericEdit editor.</summary>
        Friend Formato As String = ""
        ''' <summary>While a change is being checked, the value proposed (see TSRejilla).</summary>
        Friend Propuesto As Object
        Friend EnPropuesta As Boolean
        Private _editor As Control

        Public Property DataField As String = ""
        Public Property Caption As String = ""

        Public Property Value As Object
            Get
                If EnPropuesta Then Return Propuesto
                Dim fila = Grid.FilaActual(False)
                ' With no row (or no data behind the column) the value is empty.
                If fila Is Nothing OrElse DataField = "" OrElse Not fila.Row.Table.Columns.Contains(DataField) Then Return ""
                Return fila(DataField)
            End Get
            Set(v As Object)
                If EnPropuesta Then
                    Propuesto = v
                    Return
                End If
                Dim fila = Grid.FilaActual(True)
                If fila Is Nothing OrElse DataField = "" Then Return
                Dim c = fila.Row.Table.Columns(DataField)
                If v Is Nothing OrElse (TypeOf v Is String AndAlso v = "" AndAlso c.DataType IsNot GetType(String)) Then v = DBNull.Value
                fila(DataField) = v
                Grid.Invalidate()
            End Set
        End Property

        Public Property Text As String
            Get
                Dim v = Value
                Return If(IsDBNull(v) OrElse v Is Nothing, "", v.ToString)
            End Get
            Set(v As String)
                Value = v
            End Set
        End Property

        ''' <summary>The editor of the column's cells; a C1NumericEdit lends its format.</summary>
        Public Property Editor As Control
            Get
                Return _editor
            End Get
            Set(v As Control)
                _editor = v
                Dim ne = TryCast(v, C1.Win.C1Input.C1NumericEdit)
                If ne IsNot Nothing Then Formato = ne.CustomFormat
                Dim dgc = Grid.ColumnaVista(Me)
                If Formato <> "" AndAlso dgc IsNot Nothing Then dgc.DefaultCellStyle.Format = Formato
            End Set
        End Property
    End Class

    Public Class C1DataColumnCollection
        Implements IEnumerable
        Friend Lista As New List(Of C1DataColumn)

        Default Public ReadOnly Property Item(Nombre As String) As C1DataColumn
            Get
                Dim c = Lista.FirstOrDefault(Function(x) String.Equals(x.DataField, Nombre, StringComparison.OrdinalIgnoreCase))
                If c Is Nothing Then c = Lista.FirstOrDefault(Function(x) String.Equals(x.Caption, Nombre, StringComparison.OrdinalIgnoreCase))
                If c Is Nothing Then Throw New ArgumentException("No existe la columna " & Nombre)
                Return c
            End Get
        End Property

        Default Public ReadOnly Property Item(Indice As Integer) As C1DataColumn
            Get
                Return Lista(Indice)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Lista.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Lista.GetEnumerator()
        End Function
    End Class

    ''' <summary>A column as shown; Name is its caption.</summary>
    Public Class C1DisplayColumn
        Public ReadOnly Property DataColumn As C1DataColumn
        Public ReadOnly Property Style As New Style
        Public Sub New(Columna As C1DataColumn)
            DataColumn = Columna
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return DataColumn.Caption
            End Get
        End Property
    End Class

    Public Class C1DisplayColumnCollection
        Friend Grid As C1TrueDBGrid
        Default Public ReadOnly Property Item(Nombre As String) As C1DisplayColumn
            Get
                Return Grid.Vista(Grid.Columns(Nombre))
            End Get
        End Property
    End Class

    Public Class Split
        Public ReadOnly Property DisplayColumns As New C1DisplayColumnCollection
    End Class

    Public Class ColEventArgs
        Inherits EventArgs
        Public ReadOnly Property Column As C1DisplayColumn
        Public ReadOnly Property ColIndex As Integer
        Public Sub New(Indice As Integer, Columna As C1DisplayColumn)
            ColIndex = Indice
            Column = Columna
        End Sub
    End Class

    Public Class ErrorEventArgs
        Inherits EventArgs
        Public ReadOnly Property Exception As Exception
        Public Property Handled As Boolean
        Public Sub New(Ex As Exception)
            Exception = Ex
        End Sub
    End Class

    Public Class C1TrueDBGrid
        Inherits DataGridView
        Implements ISupportInitialize

        Private _columnas As New C1DataColumnCollection
        Private _vistas As New Dictionary(Of C1DataColumn, C1DisplayColumn)
        Private _propBag As String
        Private _origen As DataView
        Private _filaAnterior As DataRow
        ''' <summary>The row the C1 columns refer to while it is being checked (else the current row).</summary>
        Friend FilaEnCurso As DataRowView
        ''' <summary>Rows added by the user and not yet filled in.</summary>
        Friend Nuevas As New HashSet(Of DataRow)

        Public Event ButtonClick(sender As Object, e As ColEventArgs)
        Public Event OnAddNew(sender As Object, e As EventArgs)
        Public Shadows Event [Error](sender As Object, e As ErrorEventArgs)

        Public ReadOnly Property Images As New List(Of Image)
        Public ReadOnly Property PrintInfo As New PrintInfo
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        Public ReadOnly Property RowDivider As New GridLines
        Public ReadOnly Property Splits As Split()
        Public Property Caption As String
        Public Property CaptionHeight As Integer
        Public Property FetchRowStyles As Boolean
        Public Property FilterBar As Boolean
        Public Property GroupByAreaVisible As Boolean
        Public Property GroupByCaption As String
        Public Property MarqueeStyle As MarqueeEnum
        Public Property TabAction As TabActionEnum
        Public Property CellTips As CellTipEnum
        Public Property RecordSelectorWidth As Integer
        Public Property RowSubDividerColor As Color
        ''' <summary>Leaving the grid commits the cell and row being edited.</summary>
        Public Property AllowUpdateOnBlur As Boolean = True
        Public Property AllowSort As Boolean = True
        Public Property ErrorImage As Image

        Public Sub New()
            Dim s As New Split
            s.DisplayColumns.Grid = Me
            Splits = {s}
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            RowHeadersWidth = 24
            SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            BackgroundColor = SystemColors.Window
        End Sub

        Public Shadows ReadOnly Property Columns As C1DataColumnCollection
            Get
                Return _columnas
            End Get
        End Property

        ''' <summary>Rows can be added: Down or Enter on the last row, Insert, or a double click below the rows.</summary>
        Public Property AllowAddNew As Boolean
        ''' <summary>Rows can be deleted: Ctrl+Delete, or Delete with the row selected by its header.</summary>
        Public Property AllowDelete As Boolean

        Public Property AllowUpdate As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(v As Boolean)
                [ReadOnly] = Not v
            End Set
        End Property

        Public Property AlternatingRows As Boolean
            Get
                Return AlternatingRowsDefaultCellStyle.BackColor <> Color.Empty
            End Get
            Set(v As Boolean)
                AlternatingRowsDefaultCellStyle.BackColor = If(v, Color.FromArgb(235, 240, 250), Color.Empty)
            End Set
        End Property

        Public Property RowHeight As Integer
            Get
                Return RowTemplate.Height
            End Get
            Set(v As Integer)
                RowTemplate.Height = Math.Max(v, 3) + 5
            End Set
        End Property

        ''' <summary>The column layout (format at the top of this file).</summary>
        Public Property PropBag As String
            Get
                Return _propBag
            End Get
            Set(v As String)
                _propBag = v
                CreaColumnas()
            End Set
        End Property

        Public Sub SetDataBinding(Origen As Object, Miembro As String, MantenerColumnas As Boolean)
            If TypeOf Origen Is DataTable Then Origen = CType(Origen, DataTable).DefaultView
            _origen = TryCast(Origen, DataView)
            DataSource = Origen
            CreaColumnas()
        End Sub

        Private Function Tabla() As DataTable
            Return If(_origen Is Nothing, Nothing, _origen.Table)
        End Function

        ''' <summary>Builds the C1 columns and the shown columns from the PropBag and the bound data; a column
        ''' already there (same DataField, or same Caption with no data) is kept, with its editor.</summary>
        Friend Sub CreaColumnas()
            Dim anteriores = _columnas.Lista.ToList
            Dim Columna = Function(Campo As String, Titulo As String) As C1DataColumn
                              Dim c = anteriores.FirstOrDefault(Function(x) If(Campo = "", x.DataField = "" AndAlso x.Caption = Titulo, String.Equals(x.DataField, Campo, StringComparison.OrdinalIgnoreCase)))
                              anteriores.Remove(c)
                              Return If(c, New C1DataColumn With {.Grid = Me})
                          End Function
            _columnas.Lista.Clear()
            _vistas.Clear()
            MyBase.Columns.Clear()
            Dim t = Tabla()
            If _propBag <> "" Then
                For Each linea In _propBag.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    If linea.Trim = "" OrElse linea.TrimStart.StartsWith("#") Then Continue For
                    Dim p = (linea & "|||").Split("|"c)
                    Dim ops = p(3).ToUpper
                    Dim ancho As Integer
                    Integer.TryParse(p(2).Trim, ancho)
                    Dim c = Columna(p(0).Trim, If(p(1).Trim = "", p(0).Trim, p(1).Trim))
                    c.DataField = p(0).Trim
                    c.Caption = If(p(1).Trim = "", p(0).Trim, p(1).Trim)
                    c.Ancho = ancho
                    c.Boton = ops.Contains("B")
                    c.Oculta = ops.Contains("O")
                    c.SoloLectura = ops.Contains("L")
                    _columnas.Lista.Add(c)
                Next
            End If
            If t IsNot Nothing Then
                Dim sinBolsa = _columnas.Count = 0
                For Each dc As DataColumn In t.Columns
                    If Not _columnas.Lista.Any(Function(x) String.Equals(x.DataField, dc.ColumnName, StringComparison.OrdinalIgnoreCase)) Then
                        Dim c = Columna(dc.ColumnName, dc.ColumnName)
                        c.DataField = dc.ColumnName
                        c.Caption = dc.ColumnName
                        c.Oculta = Not sinBolsa
                        _columnas.Lista.Add(c)
                    End If
                Next
            End If
            For Each c In _columnas.Lista
                Dim dgc As DataGridViewColumn
                Dim dc = If(t Is Nothing OrElse c.DataField = "", Nothing, t.Columns(c.DataField))
                If c.Boton Then
                    dgc = New DataGridViewButtonColumn With {.Text = c.Caption, .UseColumnTextForButtonValue = c.DataField = ""}
                ElseIf dc IsNot Nothing AndAlso dc.DataType Is GetType(Boolean) Then
                    dgc = New DataGridViewCheckBoxColumn
                Else
                    dgc = New DataGridViewTextBoxColumn
                    If dc IsNot Nothing AndAlso dc.DataType Is GetType(Date) Then dgc.DefaultCellStyle.Format = "dd/MM/yyyy"
                    If c.Formato <> "" Then dgc.DefaultCellStyle.Format = c.Formato
                End If
                If dc IsNot Nothing Then dgc.DataPropertyName = dc.ColumnName
                dgc.HeaderText = c.Caption
                dgc.Name = c.Caption
                dgc.Visible = Not c.Oculta
                dgc.ReadOnly = c.SoloLectura
                dgc.SortMode = If(AllowSort, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
                dgc.Width = If(c.Ancho > 0, c.Ancho, 100)
                dgc.Tag = c
                MyBase.Columns.Add(dgc)
            Next
        End Sub

        Friend Function ColumnaVista(c As C1DataColumn) As DataGridViewColumn
            Return MyBase.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(x) x.Tag Is c)
        End Function

        Friend Function Vista(c As C1DataColumn) As C1DisplayColumn
            If Not _vistas.ContainsKey(c) Then _vistas(c) = New C1DisplayColumn(c)
            Return _vistas(c)
        End Function

        ''' <summary>The C1 column of a shown column index.</summary>
        Friend Function ColumnaDe(Indice As Integer) As C1DataColumn
            If Indice < 0 OrElse Indice >= MyBase.Columns.Count Then Return Nothing
            Return MyBase.Columns(Indice).Tag
        End Function

        ''' <summary>The current row's data; with Crear, a new row is added when there is none.</summary>
        Friend Function FilaActual(Crear As Boolean) As DataRowView
            If FilaEnCurso IsNot Nothing Then Return FilaEnCurso
            If CurrentRow IsNot Nothing AndAlso TypeOf CurrentRow.DataBoundItem Is DataRowView Then Return CurrentRow.DataBoundItem
            If Crear AndAlso _origen IsNot Nothing Then Return AnadeFila()
            Return Nothing
        End Function

        ''' <summary>Adds a row to the bound data, makes it current and raises OnAddNew.</summary>
        Friend Function AnadeFila() As DataRowView
            If IsCurrentCellInEditMode Then EndEdit()
            If CurrentRow IsNot Nothing AndAlso Not ValidaFila(CurrentRow.Index) Then Return Nothing
            Dim fila = _origen.Table.NewRow()
            _origen.Table.Rows.Add(fila)
            Nuevas.Add(fila)
            Dim i = Rows.Cast(Of DataGridViewRow).First(Function(r) CType(r.DataBoundItem, DataRowView).Row Is fila).Index
            Dim col = MyBase.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible AndAlso Not c.ReadOnly).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault
            If col IsNot Nothing Then CurrentCell = Rows(i).Cells(col.Index)
            RaiseEvent OnAddNew(Me, EventArgs.Empty)
            Return CurrentRow.DataBoundItem
        End Function

        ''' <summary>Checks a row being left; False keeps it current.</summary>
        Protected Overridable Function ValidaFila(Indice As Integer) As Boolean
            Return True
        End Function

        ''' <summary>Commits the current cell and row to the bound data.</summary>
        Public Sub UpdateData()
            Confirma()
        End Sub

        ''' <summary>Commits the current cell and row and drops added rows left empty; False when the row is refused.</summary>
        Friend Function Confirma() As Boolean
            If IsCurrentCellInEditMode Then EndEdit()
            If CurrentRow IsNot Nothing AndAlso Not ValidaFila(CurrentRow.Index) Then Return False
            Dim fila = TryCast(CurrentRow?.DataBoundItem, DataRowView)
            If fila IsNot Nothing AndAlso fila.IsEdit Then fila.EndEdit()
            For Each r In Nuevas
                If r.RowState = DataRowState.Added Then r.Delete()
            Next
            Nuevas.Clear()
            Return True
        End Function

        ''' <summary>Deletes the current row.</summary>
        Public Overridable Sub Delete()
            Dim fila = FilaActual(False)
            If fila IsNot Nothing Then fila.Delete()
        End Sub

        ''' <summary>Leaving a row checks it (ValidaFila); a refused row becomes current again.</summary>
        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            Dim actual = FilaActual(False)
            Dim anterior = _filaAnterior
            _filaAnterior = If(actual Is Nothing, Nothing, actual.Row)
            If anterior Is Nothing OrElse anterior Is _filaAnterior Then Return
            Dim r = Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(x) TypeOf x.DataBoundItem Is DataRowView AndAlso CType(x.DataBoundItem, DataRowView).Row Is anterior)
            If r IsNot Nothing AndAlso Not ValidaFila(r.Index) Then BeginInvoke(New Action(Sub() CurrentCell = r.Cells(CurrentCell.ColumnIndex)))
        End Sub

        ''' <summary>Enter goes to the next usual column, then to the next row (adding one after the last);
        ''' Insert or Down on the last row adds a row; Ctrl+Delete (or Delete on a selected row) deletes it.</summary>
        Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
            Dim fila = FilaActual(False)
            Dim ultima = CurrentRow Is Nothing OrElse CurrentRow.Index = Rows.Count - 1
            Dim nueva = fila IsNot Nothing AndAlso Nuevas.Contains(fila.Row)
            If e.KeyCode = Keys.Enter AndAlso Not AllowUpdate Then
                ' A read-only grid (a lookup list) stays on the row, which Enter chooses.
                Return True
            ElseIf e.KeyCode = Keys.Enter AndAlso e.Modifiers = Keys.None Then
                If IsCurrentCellInEditMode AndAlso Not EndEdit() Then Return True
                Dim cols = MyBase.Columns.Cast(Of DataGridViewColumn).Where(AddressOf EsUsual).OrderBy(Function(c) c.DisplayIndex).ToList
                If CurrentCell Is Nothing OrElse cols.Count = 0 Then
                    If AllowAddNew AndAlso Rows.Count = 0 Then AnadeFila()
                    Return True
                End If
                Dim sig = cols.FirstOrDefault(Function(c) c.DisplayIndex > CurrentCell.OwningColumn.DisplayIndex)
                If sig IsNot Nothing Then
                    CurrentCell = CurrentRow.Cells(sig.Index)
                ElseIf Not ultima Then
                    CurrentCell = Rows(CurrentRow.Index + 1).Cells(cols(0).Index)
                ElseIf AllowAddNew AndAlso Not nueva Then
                    BeginInvoke(New Action(Sub() AnadeFila()))
                End If
            ElseIf AllowAddNew AndAlso AllowUpdate AndAlso (e.KeyCode = Keys.Insert OrElse (ultima AndAlso e.KeyCode = Keys.Down)) Then
                ' A cell being edited (a click on the current cell edits it) is committed first.
                If IsCurrentCellInEditMode AndAlso Not EndEdit() Then Return True
                If fila Is Nothing OrElse Not Nuevas.Contains(fila.Row) Then BeginInvoke(New Action(Sub() AnadeFila()))
            ElseIf AllowDelete AndAlso e.KeyCode = Keys.Delete AndAlso Not IsCurrentCellInEditMode AndAlso (e.Control OrElse SelectedRows.Count > 0) Then
                ' Delete removes the row selected by its header, which becomes the current row first.
                If Not e.Control AndAlso (CurrentRow Is Nothing OrElse Not CurrentRow.Selected) Then CurrentCell = SelectedRows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                Delete()
            Else
                Return MyBase.ProcessDataGridViewKey(e)
            End If
            Return True
        End Function

        ''' <summary>Whether Enter stops at a column.</summary>
        Protected Overridable Function EsUsual(c As DataGridViewColumn) As Boolean
            Return c.Visible AndAlso Not c.ReadOnly
        End Function

        Protected Overrides Sub OnLeave(e As EventArgs)
            If AllowUpdateOnBlur AndAlso IsCurrentCellInEditMode Then EndEdit()
            Dim fila = TryCast(CurrentRow?.DataBoundItem, DataRowView)
            If AllowUpdateOnBlur AndAlso fila IsNot Nothing AndAlso fila.IsEdit Then fila.EndEdit()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            Dim p = PointToClient(Cursor.Position)
            If AllowAddNew AndAlso AllowUpdate AndAlso HitTest(p.X, p.Y).Type = DataGridViewHitTestType.None Then AnadeFila()
        End Sub

        Protected Overrides Sub OnCellContentClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            Dim c = ColumnaDe(e.ColumnIndex)
            If e.RowIndex < 0 OrElse c Is Nothing OrElse Not c.Boton Then Return
            RaiseEvent ButtonClick(Me, New ColEventArgs(e.ColumnIndex, Vista(c)))
            ' A dialog the button opened (a file to attach) leaves the focus nowhere: it comes back to the grid.
            If Not IsDisposed AndAlso FindForm() IsNot Nothing AndAlso Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.ContainsFocus) Then FindForm.Activate() : Focus()
        End Sub

        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            Dim a As New ErrorEventArgs(e.Exception)
            RaiseEvent [Error](Me, a)
            e.ThrowException = False
            If Not a.Handled Then MsgBox(e.Exception.Message, MsgBoxStyle.Exclamation)
        End Sub

        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            Dim c = ColumnaDe(e.ColumnIndex)
            If e.RowIndex < 0 OrElse c Is Nothing OrElse Not _vistas.ContainsKey(c) OrElse _vistas(c).Style.BackgroundImage Is Nothing Then Return
            e.Paint(e.CellBounds, DataGridViewPaintParts.All)
            Dim img = _vistas(c).Style.BackgroundImage
            e.Graphics.DrawImage(img, e.CellBounds.X + (e.CellBounds.Width - img.Width) \ 2, e.CellBounds.Y + (e.CellBounds.Height - img.Height) \ 2)
            e.Handled = True
        End Sub

        ''' <summary>Writes the grid's shown columns and rows as a PDF table.</summary>
        Public Sub ExportToPDF(Fichero As String)
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New ResolutorFuentes
            Dim cols = MyBase.Columns.Cast(Of DataGridViewColumn).Where(Function(x) x.Visible).OrderBy(Function(x) x.DisplayIndex).ToList
            Dim doc As New PdfDocument
            Dim fuente As New XFont("DejaVu Sans", 8)
            Dim negrita As New XFont("DejaVu Sans", 8, XFontStyleEx.Bold)
            Dim total = Math.Max(1, cols.Sum(Function(x) x.Width))
            Dim pagina As PdfPage = Nothing, g As XGraphics = Nothing, y As Double = 0
            Dim fila As Integer = 0
            Do
                If pagina Is Nothing OrElse y > pagina.Height.Point - 40 Then
                    If g IsNot Nothing Then g.Dispose()
                    pagina = doc.AddPage()
                    pagina.Orientation = PdfSharp.PageOrientation.Landscape
                    g = XGraphics.FromPdfPage(pagina)
                    y = 30
                    If Caption <> "" Then
                        g.DrawString(Caption, negrita, XBrushes.Black, 30, y)
                        y += 16
                    End If
                    Celdas(g, cols, Function(c) c.HeaderText, negrita, y, pagina.Width.Point - 60, total)
                    y += 14
                End If
                If fila >= Rows.Count Then Exit Do
                If Not Rows(fila).IsNewRow Then
                    Dim r = fila
                    Celdas(g, cols, Function(c) Convert.ToString(Rows(r).Cells(c.Index).FormattedValue), fuente, y, pagina.Width.Point - 60, total)
                    y += 12
                End If
                fila += 1
            Loop
            g.Dispose()
            doc.Save(Fichero)
        End Sub

        Private Shared Sub Celdas(g As XGraphics, cols As List(Of DataGridViewColumn), Texto As Func(Of DataGridViewColumn, String), f As XFont, y As Double, Ancho As Double, Total As Integer)
            Dim x As Double = 30
            For Each c In cols
                Dim w = Ancho * c.Width / Total
                Dim s = Texto(c)
                Do While s.Length > 1 AndAlso g.MeasureString(s, f).Width > w - 4
                    s = s.Substring(0, s.Length - 1)
                Loop
                g.DrawString(s, f, XBrushes.Black, New XRect(x + 2, y, w - 4, 12), XStringFormats.TopLeft)
                g.DrawLine(XPens.LightGray, x, y + 11, x + w, y + 11)
                x += w
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Gives PDFsharp the machine's TrueType fonts (DejaVu Sans first).</summary>
    Friend Class ResolutorFuentes
        Implements IFontResolver

        Private Shared Function Fichero(Negrita As Boolean) As String
            Dim dirs = {"/usr/share/fonts", Environment.GetFolderPath(Environment.SpecialFolder.Fonts)}
            Dim todos = dirs.Where(Function(d) d <> "" AndAlso Directory.Exists(d)).SelectMany(Function(d) Directory.GetFiles(d, "*.ttf", SearchOption.AllDirectories)).ToList
            Dim nombre = If(Negrita, "DejaVuSans-Bold.ttf", "DejaVuSans.ttf")
            Return If(todos.FirstOrDefault(Function(f) Path.GetFileName(f) = nombre), If(todos.FirstOrDefault(Function(f) Path.GetFileName(f).ToLower = If(Negrita, "arialbd.ttf", "arial.ttf")), todos.First))
        End Function

        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(bold, "B", "R"))
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            Return File.ReadAllBytes(Fichero(faceName = "B"))
        End Function
    End Class

End Namespace
