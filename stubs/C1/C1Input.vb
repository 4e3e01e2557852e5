' Stand-in for ComponentOne's C1.Win.C1Input (not to be had): the date and number editors, the
' drop-down text box and its drop-down form, built on DateTimePicker, TextBox and a borderless Form.
Imports System.ComponentModel
Imports System.Globalization

Namespace C1.Win.C1Input

    <Flags>
    Public Enum DropDownControlButtonFlags
        None = 0
        DropDown = 2
    End Enum

    Public Enum FormatTypeEnum
        CustomFormat = 2
        Numeric = 3
        FixedPoint = 5
        [Integer] = 12
        ShortDate = 14
        DateLong = 16
        LongTime = 21
    End Enum

    Public Enum DropDownFormAlignmentEnum
        Left = 0
    End Enum

    ''' <summary>Texts of the calendar's buttons.</summary>
    Public Class UIStrings
        Public Property Content As String() = New String() {}
        Public Sub SetValueAt(Indice As Integer, Valor As String)
            If Indice >= Content.Length Then ReDim Preserve _Content(Indice)
            Content(Indice) = Valor
        End Sub
    End Class

    ''' <summary>
    ''' These calendar settings, including the UIStrings texts, are only stored here: nothing in
    ''' this class hands them to the DateTimePicker's calendar, whereas C1's drop-down calendar
    ''' shows the title colour, bolded dates and button texts.
    ''' </summary>
    Public Class CalendarInfo
        Public Property TitleBackColor As Color
        Public Property MonthlyBoldedDates As Date()
        Public ReadOnly Property UIStrings As New UIStrings
    End Class

    ''' <summary>Date editor: Value is a Date, or DBNull when empty (EmptyAsNull shows a check box to empty it).</summary>
    Public Class C1DateEdit
        Inherits DateTimePicker
        Implements ISupportInitialize

        Private _formato As FormatTypeEnum = FormatTypeEnum.ShortDate
        Private _personal As String = ""
        Private _vacioNulo As Boolean

        Public ReadOnly Property Calendar As New CalendarInfo
        Public Property DisableOnNoData As Boolean
        ''' <summary>
        ''' VisibleButtons is only stored on this date editor, so the picker's own drop-down button
        ''' always shows; in C1 these flags choose which buttons the editor shows.
        ''' </summary>
        Public Property VisibleButtons As DropDownControlButtonFlags

        Public Sub New()
            Format = DateTimePickerFormat.Custom
            AplicaFormato()
        End Sub

        Public Property EmptyAsNull As Boolean
            Get
                Return _vacioNulo
            End Get
            Set(v As Boolean)
                _vacioNulo = v
                ShowCheckBox = v
            End Set
        End Property

        Public Property FormatType As FormatTypeEnum
            Get
                Return _formato
            End Get
            Set(v As FormatTypeEnum)
                _formato = v
                AplicaFormato()
            End Set
        End Property

        Public Shadows Property CustomFormat As String
            Get
                Return _personal
            End Get
            Set(v As String)
                _personal = v
                AplicaFormato()
            End Set
        End Property

        Private Sub AplicaFormato()
            If _formato = FormatTypeEnum.CustomFormat AndAlso _personal <> "" Then
                MyBase.CustomFormat = _personal
            ElseIf _formato = FormatTypeEnum.LongTime Then
                MyBase.CustomFormat = "HH:mm:ss"
            Else
                MyBase.CustomFormat = "dd/MM/yyyy"
            End If
        End Sub

        Public Shadows Property Value As Object
            Get
                If ShowCheckBox AndAlso Not Checked Then Return DBNull.Value
                Return MyBase.Value
            End Get
            Set(v As Object)
                ' An empty, null or too-early value turns the check box on and clears it even when
                ' EmptyAsNull is off, because a DateTimePicker cannot show a blank date the way
                ' C1's editor does.
                If v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is String AndAlso v = "") OrElse CDate(v) < MinDate Then
                    ShowCheckBox = True
                    Checked = False
                Else
                    MyBase.Value = CDate(v)
                    If ShowCheckBox Then Checked = True
                End If
            End Set
        End Property

        Public ReadOnly Property ValueIsDbNull As Boolean
            Get
                Return IsDBNull(Value)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Number editor: Value is a DataType number, or DBNull when empty; shown with the format on leaving.</summary>
    Public Class C1NumericEdit
        Inherits TextBox
        Implements ISupportInitialize

        Public Property DataType As Type = GetType(Decimal)
        Public Property FormatType As FormatTypeEnum = FormatTypeEnum.Numeric
        Public Property CustomFormat As String = ""
        ''' <summary>
        ''' VisibleButtons is ignored on this number editor, a plain TextBox with no buttons at all;
        ''' C1's numeric editor draws the buttons these flags select.
        ''' </summary>
        Public Property VisibleButtons As DropDownControlButtonFlags

        Public Property Value As Object
            Get
                Dim d As Decimal
                If Not Decimal.TryParse(Text, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return DBNull.Value
                Return Convert.ChangeType(d, DataType)
            End Get
            Set(v As Object)
                If v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is String AndAlso v = "") Then
                    Text = ""
                Else
                    Text = CDec(v).ToString(Formato)
                End If
            End Set
        End Property

        Private Function Formato() As String
            Select Case FormatType
                Case FormatTypeEnum.CustomFormat : If CustomFormat <> "" Then Return CustomFormat
                Case FormatTypeEnum.FixedPoint : Return "0.00"
                Case FormatTypeEnum.Integer : Return "0"
            End Select
            Return ""
        End Function

        Protected Overrides Sub OnLeave(e As EventArgs)
            If Not IsDBNull(Value) Then Value = Value
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not (Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) OrElse "-+.,".Contains(e.KeyChar)) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Text box with a drop-down button that opens a DropDownForm under it (button, F4 or Alt+Down).</summary>
    Public Class C1DropDownControl
        Inherits TextBox
        Implements ISupportInitialize

        Private WithEvents Boton As New Button With {.Dock = DockStyle.Right, .Width = 16, .TabStop = False, .Cursor = Cursors.Default}
        Private _botones As DropDownControlButtonFlags = DropDownControlButtonFlags.DropDown
        Private _formulario As DropDownForm

        Public Property DropDownFormClassName As String = ""

        Public Sub New()
            Controls.Add(Boton)
        End Sub

        Public Property VisibleButtons As DropDownControlButtonFlags
            Get
                Return _botones
            End Get
            Set(v As DropDownControlButtonFlags)
                _botones = v
                Boton.Visible = (v And DropDownControlButtonFlags.DropDown) <> 0
            End Set
        End Property

        ''' <summary>The form that drops down; when none was given, one of class DropDownFormClassName.</summary>
        Public Property DropDownForm As DropDownForm
            Get
                If _formulario Is Nothing AndAlso DropDownFormClassName <> "" Then
                    For Each a In AppDomain.CurrentDomain.GetAssemblies()
                        Dim t = a.GetType(DropDownFormClassName, False, True)
                        If t IsNot Nothing Then
                            _formulario = Activator.CreateInstance(t)
                            Exit For
                        End If
                    Next
                End If
                Return _formulario
            End Get
            Set(v As DropDownForm)
                _formulario = v
            End Set
        End Property

        Public Property Value As Object
            Get
                Return Text
            End Get
            Set(v As Object)
                Text = If(v Is Nothing OrElse IsDBNull(v), "", CStr(v))
            End Set
        End Property

        Public ReadOnly Property ValueIsDbNull As Boolean
            Get
                Return Text = ""
            End Get
        End Property

        Public Overridable Sub OpenDropDown()
            If [ReadOnly] OrElse Not Enabled OrElse DropDownForm Is Nothing Then Return
            DropDownForm.Abre(Me)
        End Sub

        Public Sub CloseDropDown()
            If _formulario IsNot Nothing Then _formulario.CloseDropDown()
        End Sub

        Private Sub Boton_Paint(sender As Object, e As PaintEventArgs) Handles Boton.Paint
            Dim x = Boton.Width \ 2, y = Boton.Height \ 2
            e.Graphics.FillPolygon(If(Enabled, Brushes.Black, Brushes.Gray), {New Point(x - 4, y - 2), New Point(x + 4, y - 2), New Point(x, y + 2)})
        End Sub

        Private Sub Boton_Click(sender As Object, e As EventArgs) Handles Boton.Click
            Focus()
            OpenDropDown()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then
                e.Handled = True
                OpenDropDown()
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Borderless form shown under its OwnerControl; Open is raised on every opening.</summary>
    Public Class DropDownForm
        Inherits Form

        Private _propietario As C1DropDownControl
        Private _abierto As Boolean

        Public Event Open As EventHandler
        ''' <summary>
        ''' DropDownAlign is stored but never read: Abre always places the form at the owner's left
        ''' edge, below it or above it when the screen runs out. In C1 this setting decides how the
        ''' drop-down lines up with its control.
        ''' </summary>
        Public Property DropDownAlign As DropDownFormAlignmentEnum

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            KeyPreview = True
            StartPosition = FormStartPosition.Manual
        End Sub

        Public ReadOnly Property OwnerControl As C1DropDownControl
            Get
                Return _propietario
            End Get
        End Property

        Friend Sub Abre(Propietario As C1DropDownControl)
            _propietario = Propietario
            _abierto = True
            ' Open first: a form may size itself there.
            RaiseEvent Open(Me, EventArgs.Empty)
            If Not _abierto Then Return
            Dim p = Propietario.Parent.PointToScreen(New Point(Propietario.Left, Propietario.Bottom))
            Dim pantalla = Screen.FromPoint(p).WorkingArea
            Location = New Point(Math.Max(pantalla.Left, Math.Min(p.X, pantalla.Right - Width)), If(p.Y + Height > pantalla.Bottom, p.Y - Propietario.Height - Height, p.Y))
            If Visible Then Activate() Else Show(Propietario.TopLevelControl)
        End Sub

        Public Sub CloseDropDown()
            If Not _abierto AndAlso Not Visible Then Return
            _abierto = False
            Hide()
            If _propietario Is Nothing Then Return
            Dim f = TryCast(_propietario.TopLevelControl, Form)
            If f IsNot Nothing Then f.Activate()
            Dim c As Control = _propietario
            Do While c IsNot Nothing AndAlso Not c.CanFocus
                c = c.Parent
            Loop
            If c IsNot Nothing Then c.Focus()
        End Sub

        Protected Overrides Sub OnDeactivate(e As EventArgs)
            MyBase.OnDeactivate(e)
            ' A message box shown from the drop-down leaves it open.
            If Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.Modal AndAlso f IsNot Me) Then CloseDropDown()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Escape Then CloseDropDown()
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            ' Closing by the user only hides it, so it can drop down again.
            If e.CloseReason = CloseReason.UserClosing Then
                e.Cancel = True
                CloseDropDown()
            End If
            MyBase.OnFormClosing(e)
        End Sub
    End Class

End Namespace
