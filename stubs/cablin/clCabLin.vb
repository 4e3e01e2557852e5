' Stand-in for the maker's cablin library (not to be had): the header/lines controller of the
' screens. It binds the controls tagged "NBD:column" to the current row of the header table and the
' grids tagged "LIN:table" to the lines of that row, loads a record from its key (CIN:S) fields,
' saves, clears and deletes through the function keys and the toolbar (F1 save, F2 lookup, F6 clear,
' F7 delete, F8 close), registers the lookup windows, and checks the user's permissions.
' Tag keys read: IND order, NBD column ("N-E:" = not in the table), CIN key, BCO "O" = required,
' USC:0 skipped by Enter, VIN:HOY today on new records (on a panel, from the start), ENTER:E Enter
' stays in the field, LIN/LINBD lines table, CREL/CREC link column (lines/header); on the host: APSB:S
' no table, F2ESP:S own F2; SIG/LSIG/CSEP/PSIG a key drawn from a counter (see ClaveSiguiente).
Imports System.Data.Common
Imports C1.Win.C1Input
Imports MySql.Data.MySqlClient

Namespace cablin

    Public Class clCabLin

        Public Enum TiposPermisosEnum
            Ejecucion
            TipoVerDetalles
            Permiso_Modificacion
        End Enum

        ''' <summary>Characters of the lookup grids' function keys (Esc, ?, Ctrl+R refresh, Ctrl+S window).</summary>
        Public Enum RejillaFuncion
            REJ_ESC = 27
            REJ_AYUDA = 63
            REJ_REFRESCAR = 18
            REJ_VENTANA = 19
        End Enum

        Public Event EstadoCambiado()
        Public Event InicializaVentanas(Campo As String)
        Public Event DespuesFPulsado(Tecla As String)
        Public Event AntesValidarControl(Sender As Object, ByRef Cancelar As Boolean)
        Public Event DespuesAsignarValor(sender As Object)
        Public Event AntesDeAlmacenarCabecera(ByRef Cancelar As Boolean, Simulacion As Boolean)
        Public Event AntesDeAlmacenarLineas(ByRef Tabla As DataTable, Simulacion As Boolean)
        Public Event DespuesDeAlmacenar(ByRef Salir As Boolean, Simulacion As Boolean)

        Public bdConexion As MySqlConnection
        ''' <summary>One table per lines grid, named by its LIN.</summary>
        Public dsDatos As New DataSet
        ''' <summary>The tagged controls, keyed by their NBD.</summary>
        Public colControles As New Collection
        ''' <summary>The current header row (Nothing in "S/I").</summary>
        Public drCabeceraActual As DataRow

        Private Shared Activos As New Dictionary(Of Control, clCabLin)
        Private ReadOnly Host As Control
        Private ReadOnly Tabla, CampoAutonumerico, CodigoPermiso As String
        Private ReadOnly Nulos As String()
        Private ReadOnly idUsuario As Long
        Private ReadOnly APSB, F2ESP As Boolean
        Private ReadOnly Controles As New List(Of Control)
        Private ReadOnly Rejillas As New List(Of TSRejilla)
        Private ReadOnly Orden As New List(Of Control)
        Private ReadOnly Inicializados As New HashSet(Of Object)
        Private ReadOnly Ventanas As New Dictionary(Of Control, clVentana)
        Private ReadOnly Aceptado As New Dictionary(Of Control, Object)
        Private ReadOnly Esquemas As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)
        Private dtCabecera As DataTable
        Private lblEstado As Label
        Private Barra As ToolBar
        Private _estado As String = ""
        Private Modificado As Boolean
        Private Anulado As Boolean

        Public Sub New(Host As Control, Tabla As String, Conexion As MySqlConnection, Optional p4 As Boolean = False, Optional p5 As String = "",
                       Optional CampoAutonumerico As String = "", Optional CamposNulos As String = "", Optional CodigoPermiso As String = "", Optional idUsuario As Long = 0)
            Me.Host = Host
            Me.Tabla = Tabla
            bdConexion = Conexion
            Me.CampoAutonumerico = If(CampoAutonumerico, "")
            Nulos = TSRejilla.Lista(CamposNulos)
            Me.CodigoPermiso = If(CodigoPermiso, "")
            Me.idUsuario = idUsuario
            APSB = Etiqueta(Host.Tag, "APSB") = "S"
            F2ESP = Etiqueta(Host.Tag, "F2ESP") = "S"
            ' A new controller on the same host replaces the old one.
            If Activos.ContainsKey(Host) Then Activos(Host).Anulado = True
            Activos(Host) = Me

            Recorre(Host)
            Orden.AddRange(Controles.Concat(Rejillas.Cast(Of Control)).OrderBy(Function(c) Val(Etiqueta(c.Tag, "IND"))))
            For Each c In Controles
                Dim nbd = Etiqueta(c.Tag, "NBD")
                If Not colControles.Contains(nbd) Then colControles.Add(c, nbd)
                AddHandler c.Enter, AddressOf Control_Enter
                AddHandler c.Validating, AddressOf Control_Validating
                AddHandler c.KeyDown, AddressOf Control_KeyDown
                ' A host without a table (a panel) starts with the initial values, as a new record does.
                If APSB AndAlso Etiqueta(c.Tag, "VIN").ToUpper = "HOY" Then PonValorControl(c, Today)
                Aceptado(c) = ValorControl(c)
            Next
            For Each g In Rejillas
                Dim nbd = Etiqueta(g.Tag, "NBD")
                If nbd <> "" AndAlso Not colControles.Contains(nbd) Then colControles.Add(g, nbd)
                AddHandler g.Enter, AddressOf Control_Enter
                AddHandler g.DespuesActualizarColumna, AddressOf Rejilla_Cambio
                AddHandler g.DespuesEliminar, AddressOf Rejilla_Cambio
                g.Conexion = Conexion
            Next
            If Not APSB Then
                dtCabecera = Esquema(Tabla).Clone
                AddHandler dtCabecera.ColumnChanged, AddressOf Cabecera_ColumnChanged
                ' A bound text field takes no more characters than its column holds.
                For Each tb In Controles.OfType(Of TextBoxBase).Where(Function(x) dtCabecera.Columns.Contains(Nbd(x)) AndAlso dtCabecera.Columns(Nbd(x)).MaxLength > 0)
                    tb.MaxLength = dtCabecera.Columns(Nbd(tb)).MaxLength
                Next
                For Each g In Rejillas.Where(Function(x) Etiqueta(x.Tag, "LIN") <> "")
                    Dim lin = Etiqueta(g.Tag, "LIN")
                    Dim ad As New MySqlDataAdapter(ConsultaLineas(g) & " LIMIT 0", Conexion)
                    ad.SelectCommand.Parameters.AddWithValue("@crec", DBNull.Value)
                    ad.FillSchema(dsDatos, SchemaType.Source, lin)
                    Dim t = dsDatos.Tables(lin)
                    Dim esq = Esquema(TablaBD(g))
                    For Each dc As DataColumn In t.Columns
                        dc.ReadOnly = False
                        dc.AllowDBNull = True
                        If dc.AutoIncrement Then dc.AutoIncrementSeed = -1 : dc.AutoIncrementStep = -1
                        ' A new line starts with the database's defaults.
                        If esq.Columns.Contains(dc.ColumnName) AndAlso esq.Columns(dc.ColumnName).DataType Is dc.DataType Then dc.DefaultValue = esq.Columns(dc.ColumnName).DefaultValue
                    Next
                    Dim crel = Etiqueta(g.Tag, "CREL"), crec = Etiqueta(g.Tag, "CREC")
                    ' A new line's check boxes start False, also in columns the screen retypes to Boolean afterwards.
                    AddHandler t.TableNewRow, Sub(s, e)
                                                  For Each dc As DataColumn In t.Columns
                                                      If dc.DataType Is GetType(Boolean) AndAlso IsDBNull(e.Row(dc)) Then e.Row(dc) = False
                                                  Next
                                                  If drCabeceraActual IsNot Nothing AndAlso t.Columns.Contains(crel) Then e.Row(crel) = drCabeceraActual(crec)
                                              End Sub
                    g.LanzaDespuesFillSchema(ad, dsDatos)
                    g.SetDataBinding(New DataView(t), "", True)
                Next
            End If
            Dim tsf = TryCast(Host, tsFormulario)
            If tsf IsNot Nothing Then tsf.clCabecera = Me
            Dim f = TryCast(Host, Form)
            If f IsNot Nothing Then AddHandler f.KeyDown, AddressOf Host_KeyDown
            If Barra IsNot Nothing Then AddHandler Barra.ButtonClick, AddressOf Barra_ButtonClick

            If Me.CodigoPermiso <> "" AndAlso Not Permite("PermitirConsultas") Then
                MsgBox("No tiene permiso para acceder a esta pantalla (" & Me.CodigoPermiso & ").", MsgBoxStyle.Exclamation, "Permisos")
                For Each c In Orden
                    c.Enabled = False
                Next
                If f IsNot Nothing AndAlso f.IsHandleCreated Then f.BeginInvoke(New Action(AddressOf f.Close))
            End If
        End Sub

        ''' <summary>Value of a key of a Tag ("KEY:value|KEY:value"); "" when missing.</summary>
        Private Shared Function Etiqueta(Tag As Object, Clave As String) As String
            For Each parte In Convert.ToString(Tag).Split("|"c)
                Dim i = parte.IndexOf(":"c)
                If i > 0 AndAlso String.Equals(parte.Substring(0, i).Trim, Clave, StringComparison.OrdinalIgnoreCase) Then Return parte.Substring(i + 1)
            Next
            Return ""
        End Function

        Private Sub Recorre(Padre As Control)
            For Each c As Control In Padre.Controls
                If TypeOf c Is ToolBar AndAlso Etiqueta(c.Tag, "FUN") = "S" Then Barra = c
                If TypeOf c Is Label AndAlso c.Name = "Estado" Then lblEstado = c
                If TypeOf c Is TSRejilla Then
                    If Etiqueta(c.Tag, "LIN") <> "" OrElse Etiqueta(c.Tag, "NBD") <> "" Then Rejillas.Add(c)
                    Continue For
                End If
                If Etiqueta(c.Tag, "NBD") <> "" Then
                    Controles.Add(c)
                ElseIf Not TypeOf c Is C1DropDownControl Then
                    Recorre(c)
                End If
            Next
        End Sub

        Private Function Nbd(c As Control) As String
            Return Etiqueta(c.Tag, "NBD")
        End Function

        Private Function EsClave(c As Control) As Boolean
            Return Etiqueta(c.Tag, "CIN").ToUpper = "S"
        End Function

        Private Function ColumnaDe(c As Control) As DataColumn
            Dim n = Nbd(c)
            If drCabeceraActual Is Nothing OrElse n.StartsWith("N-E:", StringComparison.OrdinalIgnoreCase) OrElse Not drCabeceraActual.Table.Columns.Contains(n) Then Return Nothing
            Return drCabeceraActual.Table.Columns(n)
        End Function

        ''' <summary>Schema (no rows) of a database table.</summary>
        Private Function Esquema(Nombre As String) As DataTable
            If Not Esquemas.ContainsKey(Nombre) Then
                Dim t As New DataTable(Nombre)
                Using ad As New MySqlDataAdapter("SELECT * FROM `" & Nombre & "` LIMIT 0", bdConexion)
                    ad.FillSchema(t, SchemaType.Source)
                End Using
                For Each dc As DataColumn In t.Columns
                    dc.ReadOnly = False
                    If dc.AutoIncrement Then dc.AutoIncrementSeed = -1 : dc.AutoIncrementStep = -1
                Next
                ' The columns' defaults in the database (a literal: quoted text or a number).
                Dim cmd As New MySqlCommand("SELECT COLUMN_NAME, COLUMN_DEFAULT FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @t", bdConexion)
                cmd.Parameters.AddWithValue("@t", Nombre)
                Using rd = cmd.ExecuteReader()
                    Do While rd.Read()
                        Dim dc = t.Columns(rd.GetString(0)), v = Convert.ToString(rd(1)), n As Decimal
                        Dim literal As Object = If(v.StartsWith("'"), v.Substring(1, v.Length - 2).Replace("''", "'"), If(Decimal.TryParse(v, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, n), CObj(n), Nothing))
                        If literal IsNot Nothing AndAlso dc IsNot Nothing Then dc.DefaultValue = Convert.ChangeType(literal, dc.DataType, Globalization.CultureInfo.InvariantCulture)
                    Loop
                End Using
                Esquemas(Nombre) = t
            End If
            Return Esquemas(Nombre)
        End Function

        Private Function TablaBD(g As TSRejilla) As String
            Dim t = Etiqueta(g.Tag, "LINBD")
            Return If(t <> "", t, Etiqueta(g.Tag, "LIN"))
        End Function

        ''' <summary>The lines query of a grid for the header value @crec.</summary>
        Private Function ConsultaLineas(g As TSRejilla) As String
            Dim sql = If(String.IsNullOrWhiteSpace(g.CadenaSQL), "SELECT * FROM `" & TablaBD(g) & "`", g.CadenaSQL)
            sql &= If(sql.ToLower Like "* where *", " AND ", " WHERE ") & "`" & TablaBD(g) & "`.`" & Etiqueta(g.Tag, "CREL") & "` = @crec"
            Return sql & " " & g.CadenaOrder
        End Function

#Region "Valores de los controles"

        Private Shared Function ValorControl(c As Control) As Object
            If TypeOf c Is CheckBox Then Return CType(c, CheckBox).Checked
            If TypeOf c Is RadioButton Then Return CType(c, RadioButton).Checked
            If TypeOf c Is C1DateEdit OrElse TypeOf c Is C1NumericEdit Then Return CObj(c).Value
            If TypeOf c Is TSRejilla Then Return Nothing
            Return c.Text
        End Function

        Private Shared Sub PonValorControl(c As Control, v As Object)
            If v Is Nothing Then v = DBNull.Value
            If TypeOf c Is CheckBox Then
                CType(c, CheckBox).Checked = Not IsDBNull(v) AndAlso CBool(v)
            ElseIf TypeOf c Is RadioButton Then
                CType(c, RadioButton).Checked = Not IsDBNull(v) AndAlso CBool(v)
            ElseIf TypeOf c Is C1DateEdit OrElse TypeOf c Is C1NumericEdit Then
                CObj(c).Value = v
            ElseIf TypeOf c Is TSRejilla Then
            ElseIf TypeOf v Is Date Then
                c.Text = CDate(v).ToString("dd/MM/yyyy")
            Else
                c.Text = Convert.ToString(v)
            End If
        End Sub

        Private Shared Function Vacio(v As Object) As Boolean
            Return v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is String AndAlso CStr(v).Trim = "")
        End Function

        Private Shared Function Iguales(a As Object, b As Object) As Boolean
            If Vacio(a) AndAlso Vacio(b) Then Return True
            If Vacio(a) OrElse Vacio(b) Then Return False
            Return a.Equals(b) OrElse a.ToString = b.ToString
        End Function

        ''' <summary>A control's value as the header column takes it (empty: "", False, or NULL).</summary>
        Private Function ValorParaFila(v As Object, dc As DataColumn) As Object
            If Vacio(v) Then
                If Nulos.Contains(dc.ColumnName, StringComparer.OrdinalIgnoreCase) Then Return DBNull.Value
                If dc.DataType Is GetType(String) Then Return If(v Is Nothing OrElse IsDBNull(v), CObj(DBNull.Value), "")
                If dc.DataType Is GetType(Boolean) Then Return False
                If dc.AllowDBNull OrElse dc.DataType Is GetType(Date) Then Return DBNull.Value
                Return Convert.ChangeType(0, dc.DataType)
            End If
            If dc.DataType Is GetType(Boolean) AndAlso TypeOf v Is String Then Return CBool(v)
            Return Convert.ChangeType(v, dc.DataType)
        End Function

        Private Sub MuestraFila()
            For Each c In Controles
                Dim dc = ColumnaDe(c)
                If dc IsNot Nothing Then
                    PonValorControl(c, drCabeceraActual(dc))
                ElseIf Not EsClave(c) Then
                    PonValorControl(c, DBNull.Value)
                End If
            Next
        End Sub

        ''' <summary>A value the screen's code puts into the header row shows in its control, as in a bound control.</summary>
        Private Sub Cabecera_ColumnChanged(sender As Object, e As DataColumnChangeEventArgs)
            If e.Row IsNot drCabeceraActual OrElse e.Row.RowState = DataRowState.Detached Then Return
            For Each c In Controles.Where(Function(x) ColumnaDe(x) Is e.Column AndAlso Not Iguales(ValorControl(x), e.Row(e.Column)))
                PonValorControl(c, e.Row(e.Column))
                Aceptado(c) = ValorControl(c)
            Next
        End Sub

        Private Sub AceptaValores()
            For Each c In Controles
                Aceptado(c) = ValorControl(c)
            Next
        End Sub

#End Region

#Region "Estado"

        ''' <summary>"S/I" no record, "NUEVO", "EXISTE", or a screen's own state; every change raises EstadoCambiado.</summary>
        Public Property Estado As String
            Get
                Return _estado
            End Get
            Set(v As String)
                _estado = v
                If lblEstado IsNot Nothing Then lblEstado.Text = "Estado: " & v
                Dim hay = v = "NUEVO" OrElse v = "EXISTE"
                If Not APSB AndAlso (hay OrElse v = "S/I") Then
                    For Each c In Orden
                        If Not EsClave(c) Then c.Enabled = hay
                    Next
                    BotonFuncion("1", hay)
                    BotonFuncion("6", hay)
                    BotonFuncion("7", v = "EXISTE")
                    BotonFuncion("8", True)
                End If
                RaiseEvent EstadoCambiado()
            End Set
        End Property

        Private Sub BotonFuncion(Tecla As String, Activo As Boolean)
            If Barra Is Nothing Then Return
            For Each b As ToolBarButton In Barra.Buttons
                If Etiqueta(b.Tag, "FUN") = Tecla Then b.Enabled = Activo
            Next
        End Sub

#End Region

#Region "Navegación y validación"

        Private Sub Control_Enter(sender As Object, e As EventArgs)
            If Anulado Then Return
            Inicializa(sender)
        End Sub

        ''' <summary>Raises InicializaVentanas once for a control (its NBD) or a grid ("LIN:" and its LIN).</summary>
        Private Sub Inicializa(c As Control)
            If Inicializados.Contains(c) Then Return
            Inicializados.Add(c)
            Dim lin = Etiqueta(c.Tag, "LIN")
            RaiseEvent InicializaVentanas(If(TypeOf c Is TSRejilla AndAlso lin <> "", "LIN:" & lin, Nbd(c)))
        End Sub

        Private Sub Control_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
            If Anulado Then Return
            If Not Valida(sender) Then e.Cancel = True
        End Sub

        Private Sub Control_KeyDown(sender As Object, e As KeyEventArgs)
            If Anulado OrElse e.KeyCode <> Keys.Enter OrElse e.Modifiers <> Keys.None Then Return
            Dim tb = TryCast(sender, TextBoxBase)
            If Etiqueta(CType(sender, Control).Tag, "ENTER").ToUpper = "E" OrElse (tb IsNot Nothing AndAlso tb.Multiline) Then Return
            e.SuppressKeyPress = True
            e.Handled = True
            Dim foco = Enfocado()
            Siguiente(sender)
            DevuelveFoco(foco)
        End Sub

        ''' <summary>Accepts a control's value and moves to the next usual control (IND order, USC not 0).</summary>
        Private Sub Siguiente(c As Control)
            If EsClave(c) AndAlso Etiqueta(c.Tag, "SIG") <> "" AndAlso Vacio(ValorControl(c)) AndAlso Not Modificado Then PonValorControl(c, ClaveSiguiente(c))
            If Not Valida(c) Then Return
            Dim i = Orden.IndexOf(c)
            For Each s In Orden.Skip(i + 1)
                If s.Visible AndAlso s.Enabled AndAlso Etiqueta(s.Tag, "USC") <> "0" Then
                    s.Focus()
                    Return
                End If
            Next
        End Sub

        ''' <summary>Hands a changed control's value on: AntesValidarControl, then the header row and
        ''' DespuesAsignarValor, or for a key field the loading of the record (MueveCursor).</summary>
        Private Function Valida(c As Control) As Boolean
            Dim v = ValorControl(c)
            If Not Controles.Contains(c) OrElse Iguales(v, Aceptado(c)) Then Return True
            Dim cancelar As Boolean
            RaiseEvent AntesValidarControl(c, cancelar)
            If cancelar Then
                PonValorControl(c, Aceptado(c))
                Return False
            End If
            If EsClave(c) AndAlso Not APSB Then
                If Not Descartar() Then
                    PonValorControl(c, Aceptado(c))
                    Return False
                End If
                Aceptado(c) = v
                If Not Vacio(v) Then MueveCursor()
                Return True
            End If
            Aceptado(c) = v
            Dim dc = ColumnaDe(c)
            If dc IsNot Nothing Then drCabeceraActual(dc) = ValorParaFila(v, dc)
            Modificado = True
            RaiseEvent DespuesAsignarValor(c)
            Return True
        End Function

        ''' <summary>Hands on the value of the control being edited.</summary>
        Private Function ValidaActivo() As Boolean
            Dim activo = Controles.FirstOrDefault(Function(c) c.ContainsFocus)
            Return activo Is Nothing OrElse Valida(activo)
        End Function

        ''' <summary>True when there is no unsaved work or the user agrees to lose it.</summary>
        Private Function Descartar() As Boolean
            Return Not Modificado OrElse MsgBox("Hay cambios sin guardar. ¿Desea descartarlos?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Atención") = MsgBoxResult.Yes
        End Function

        Private Sub Rejilla_Cambio(sender As Object, Optional e As Object = Nothing)
            Modificado = True
        End Sub

#End Region

#Region "Carga, almacenamiento y borrado"

        ''' <summary>Loads the record whose key is in the key (CIN) fields ("EXISTE"), or starts a new one with it ("NUEVO").</summary>
        Public Sub MueveCursor()
            If APSB Then Return
            Dim claves = Controles.Where(Function(c) EsClave(c) AndAlso Not Vacio(ValorControl(c)) AndAlso Esquema(Tabla).Columns.Contains(Nbd(c))).ToList
            If claves.Count = 0 Then Return
            Dim ad As New MySqlDataAdapter("SELECT * FROM `" & Tabla & "` WHERE " & String.Join(" AND ", claves.Select(Function(c, i) "`" & Nbd(c) & "` = @k" & i)), bdConexion)
            For i = 0 To claves.Count - 1
                ad.SelectCommand.Parameters.AddWithValue("@k" & i, ValorControl(claves(i)))
            Next
            dtCabecera.Clear()
            ad.Fill(dtCabecera)
            Dim nuevo = dtCabecera.Rows.Count = 0
            If nuevo Then
                drCabeceraActual = dtCabecera.NewRow
                For Each dc As DataColumn In dtCabecera.Columns
                    If dc.AutoIncrement OrElse String.Equals(dc.ColumnName, CampoAutonumerico, StringComparison.OrdinalIgnoreCase) OrElse Not IsDBNull(dc.DefaultValue) Then Continue For
                    drCabeceraActual(dc) = ValorParaFila("", dc)
                Next
                For Each c In Controles.Where(Function(x) Etiqueta(x.Tag, "VIN").ToUpper = "HOY")
                    Dim dc = drCabeceraActual.Table.Columns(Nbd(c))
                    If dc IsNot Nothing Then drCabeceraActual(dc) = Today
                Next
                For Each c In claves
                    drCabeceraActual(Nbd(c)) = ValorParaFila(ValorControl(c), drCabeceraActual.Table.Columns(Nbd(c)))
                Next
                dtCabecera.Rows.Add(drCabeceraActual)
            Else
                drCabeceraActual = dtCabecera.Rows(0)
            End If
            MuestraFila()
            CargaLineas(nuevo)
            AceptaValores()
            Modificado = False
            Estado = If(nuevo, "NUEVO", "EXISTE")
            RaiseEvent DespuesAsignarValor(claves(0))
        End Sub

        Private Sub CargaLineas(Vacias As Boolean)
            For Each g In Rejillas.Where(Function(x) Etiqueta(x.Tag, "LIN") <> "")
                Dim t = dsDatos.Tables(Etiqueta(g.Tag, "LIN"))
                g.DataSource = Nothing
                t.Clear()
                If Not Vacias Then
                    Dim ad As New MySqlDataAdapter(ConsultaLineas(g), bdConexion)
                    ad.SelectCommand.Parameters.AddWithValue("@crec", drCabeceraActual(Etiqueta(g.Tag, "CREC")))
                    ad.Fill(t)
                    g.LanzaDespuesFill(ad, dsDatos)
                    t.AcceptChanges()
                End If
                g.SetDataBinding(New DataView(t), "", True)
            Next
        End Sub

        ''' <summary>Writes the rows' changes to a database table (only its own columns), keyed by Claves or its primary key.</summary>
        Private Sub GrabaTabla(t As DataTable, Nombre As String, Optional Claves As String() = Nothing)
            Dim esq = Esquema(Nombre)
            Dim cols = t.Columns.Cast(Of DataColumn).Where(Function(dc) esq.Columns.Contains(dc.ColumnName)).ToList
            If Claves Is Nothing OrElse Claves.Length = 0 Then Claves = esq.PrimaryKey.Select(Function(dc) dc.ColumnName).ToArray
            If Claves.Length = 0 Then Claves = Controles.Where(AddressOf EsClave).Select(AddressOf Nbd).ToArray
            Dim auto = esq.Columns.Cast(Of DataColumn).FirstOrDefault(Function(dc) dc.AutoIncrement)
            For Each r In t.Rows.Cast(Of DataRow).ToList
                Dim cmd As New MySqlCommand("", bdConexion)
                Dim donde = String.Join(" AND ", Claves.Select(Function(k, i) "`" & k & "` = @w" & i))
                Select Case r.RowState
                    Case DataRowState.Added
                        Dim ins = cols.Where(Function(dc) Not (auto IsNot Nothing AndAlso String.Equals(dc.ColumnName, auto.ColumnName, StringComparison.OrdinalIgnoreCase) AndAlso (IsDBNull(r(dc)) OrElse Val(r(dc)) <= 0))).ToList
                        cmd.CommandText = "INSERT INTO `" & Nombre & "` (" & String.Join(", ", ins.Select(Function(dc) "`" & dc.ColumnName & "`")) & ") VALUES (" & String.Join(", ", ins.Select(Function(dc, i) "@v" & i)) & ")"
                        For i = 0 To ins.Count - 1
                            cmd.Parameters.AddWithValue("@v" & i, r(ins(i)))
                        Next
                    Case DataRowState.Modified
                        cmd.CommandText = "UPDATE `" & Nombre & "` SET " & String.Join(", ", cols.Select(Function(dc, i) "`" & dc.ColumnName & "` = @v" & i)) & " WHERE " & donde
                        For i = 0 To cols.Count - 1
                            cmd.Parameters.AddWithValue("@v" & i, r(cols(i)))
                        Next
                    Case DataRowState.Deleted
                        cmd.CommandText = "DELETE FROM `" & Nombre & "` WHERE " & donde
                    Case Else
                        Continue For
                End Select
                If r.RowState <> DataRowState.Added Then
                    For i = 0 To Claves.Length - 1
                        cmd.Parameters.AddWithValue("@w" & i, r(Claves(i), DataRowVersion.Original))
                    Next
                End If
                cmd.ExecuteNonQuery()
                If r.RowState = DataRowState.Added AndAlso auto IsNot Nothing AndAlso t.Columns.Contains(auto.ColumnName) AndAlso cmd.LastInsertedId > 0 Then r(auto.ColumnName) = cmd.LastInsertedId
            Next
            t.AcceptChanges()
        End Sub

        ''' <summary>Saves the header and its lines; True when saved. The record is then loaded again.</summary>
        Public Function Almacena(Simulacion As Boolean, p2 As Boolean) As Boolean
            If Anulado OrElse Not (Estado = "NUEVO" OrElse Estado = "EXISTE") Then Return False
            If Not ValidaActivo() Then Return False
            Try
                If Rejillas.Any(Function(g) Not g.Confirma()) Then Return False
                For Each c In Controles
                    Dim dc = ColumnaDe(c)
                    If dc IsNot Nothing AndAlso Not EsClave(c) Then
                        Dim v = ValorParaFila(ValorControl(c), dc)
                        If Not Iguales(v, drCabeceraActual(dc)) Then drCabeceraActual(dc) = v
                    End If
                    If Etiqueta(c.Tag, "BCO").Contains("O") AndAlso Vacio(ValorControl(c)) Then
                        MsgBox("Debe indicar " & Nbd(c).Replace("N-E:", ""), MsgBoxStyle.Exclamation, "Atención")
                        c.Focus()
                        Return False
                    End If
                Next
                For Each g In Rejillas.Where(Function(x) Etiqueta(x.Tag, "LIN") <> "")
                    Dim filas = dsDatos.Tables(Etiqueta(g.Tag, "LIN")).Select("", "", DataViewRowState.CurrentRows)
                    For Each campo In TSRejilla.Lista(g.CamposObligatorios)
                        If filas.Any(Function(r) r.Table.Columns.Contains(campo) AndAlso Vacio(r(campo))) Then
                            MsgBox("Falta " & campo & " en alguna línea de " & If(g.DescripcionLinea, Etiqueta(g.Tag, "LIN")), MsgBoxStyle.Exclamation, "Atención")
                            Return False
                        End If
                    Next
                    For Each campo In TSRejilla.Lista(g.CamposUnicos)
                        If filas.Where(Function(r) r.Table.Columns.Contains(campo) AndAlso Not Vacio(r(campo))).GroupBy(Function(r) r(campo).ToString.ToUpper).Any(Function(x) x.Count > 1) Then
                            MsgBox("Hay valores de " & campo & " repetidos en " & If(g.DescripcionLinea, Etiqueta(g.Tag, "LIN")), MsgBoxStyle.Exclamation, "Atención")
                            Return False
                        End If
                    Next
                Next
                If Not Permite(If(Estado = "NUEVO", "PermitirNuevos", "PermitirModificaciones")) Then
                    MsgBox("No tiene permiso para " & If(Estado = "NUEVO", "crear", "modificar") & " fichas en esta pantalla.", MsgBoxStyle.Exclamation, "Permisos")
                    Return False
                End If
                Dim cancelar As Boolean
                RaiseEvent AntesDeAlmacenarCabecera(cancelar, Simulacion)
                If cancelar Then Return False
                For Each c In Controles.Where(Function(x) EsClave(x) AndAlso Etiqueta(x.Tag, "SIG") <> "" AndAlso Vacio(drCabeceraActual(Nbd(x))))
                    drCabeceraActual(Nbd(c)) = ClaveSiguiente(c)
                Next
                If Not Simulacion Then GrabaTabla(dtCabecera, Tabla)
                For Each g In Rejillas.Where(Function(x) Etiqueta(x.Tag, "LIN") <> "")
                    Dim t = dsDatos.Tables(Etiqueta(g.Tag, "LIN"))
                    Dim crel = Etiqueta(g.Tag, "CREL")
                    For Each r In t.Select("", "", DataViewRowState.Added)
                        r(crel) = drCabeceraActual(Etiqueta(g.Tag, "CREC"))
                    Next
                    RaiseEvent AntesDeAlmacenarLineas(t, Simulacion)
                    If Not Simulacion AndAlso Not g.SoloLectura AndAlso Not g.NoActualizarBD Then GrabaTabla(t, TablaBD(g), TSRejilla.Lista(g.CampoIndiceConstruyeComando))
                Next
                Dim salir As Boolean
                RaiseEvent DespuesDeAlmacenar(salir, Simulacion)
            Catch ex As Exception
                MsgBox("No se ha podido guardar: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
                Return False
            End Try
            For Each c In Controles.Where(AddressOf EsClave)
                If ColumnaDe(c) IsNot Nothing Then PonValorControl(c, drCabeceraActual(Nbd(c)))
            Next
            MueveCursor()
            Return True
        End Function

        ''' <summary>
        ''' The next free key of a key field tagged SIG (Enter on it left empty, or saving a new record
        ''' without it): counter SIG of constantesl advanced and stored, as LSIG digits after the prefix, the
        ''' part after the dot of PSIG, and the separator CSEP ("SIG:K.ENT|LSIG:6|CSEP:-|PSIG:ENT.E": E-000042).
        ''' </summary>
        Private Function ClaveSiguiente(c As Control) As String
            Dim psig = Etiqueta(c.Tag, "PSIG")
            Dim prefijo = If(psig = "", "", psig.Substring(psig.LastIndexOf("."c) + 1) & Etiqueta(c.Tag, "CSEP"))
            Dim avanza As New MySqlCommand("UPDATE constantesl SET VAN = VAN + 1 WHERE COD = @c; SELECT VAN FROM constantesl WHERE COD = @c", bdConexion)
            avanza.Parameters.AddWithValue("@c", Etiqueta(c.Tag, "SIG"))
            Dim existe As New MySqlCommand("SELECT COUNT(*) FROM `" & Tabla & "` WHERE `" & Nbd(c) & "` = @v", bdConexion)
            existe.Parameters.Add("@v", MySqlDbType.VarChar)
            Do
                existe.Parameters("@v").Value = prefijo & avanza.ExecuteScalar().ToString.PadLeft(CInt(Val(Etiqueta(c.Tag, "LSIG"))), "0"c)
            Loop While CLng(existe.ExecuteScalar()) > 0
            Return existe.Parameters("@v").Value
        End Function

        ''' <summary>Deletes the current record and its lines after asking.</summary>
        Private Sub Elimina()
            If Estado <> "EXISTE" Then Return
            If Not Permite("PermitirEliminaciones") Then
                MsgBox("No tiene permiso para eliminar fichas en esta pantalla.", MsgBoxStyle.Exclamation, "Permisos")
                Return
            End If
            For Each g In Rejillas.Where(Function(x) Not String.IsNullOrEmpty(x.RestriccionesAEliminar) AndAlso Etiqueta(x.Tag, "LIN") <> "")
                If dsDatos.Tables(Etiqueta(g.Tag, "LIN")).Rows.Count > 0 Then
                    MsgBox("No se puede eliminar: tiene " & g.RestriccionesAEliminar & " asociados.", MsgBoxStyle.Exclamation, "Atención")
                    Return
                End If
            Next
            If MsgBox("¿Desea eliminar esta ficha?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Atención") <> MsgBoxResult.Yes Then Return
            Try
                For Each g In Rejillas.Where(Function(x) Etiqueta(x.Tag, "LIN") <> "" AndAlso Not x.SoloLectura AndAlso Not x.NoActualizarBD)
                    Dim t = dsDatos.Tables(Etiqueta(g.Tag, "LIN"))
                    For Each r In t.Select()
                        r.Delete()
                    Next
                    GrabaTabla(t, TablaBD(g), TSRejilla.Lista(g.CampoIndiceConstruyeComando))
                Next
                drCabeceraActual.Delete()
                GrabaTabla(dtCabecera, Tabla)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
                MueveCursor()
                Return
            End Try
            Limpia()
        End Sub

        ''' <summary>Empties the controls and lines and sets "S/I".</summary>
        Private Sub Limpia()
            If dtCabecera IsNot Nothing Then CargaLineas(True)
            If dtCabecera IsNot Nothing Then dtCabecera.Clear()
            drCabeceraActual = Nothing
            For Each c In Controles
                PonValorControl(c, DBNull.Value)
            Next
            AceptaValores()
            Modificado = False
            Estado = "S/I"
            Dim clave = Controles.FirstOrDefault(AddressOf EsClave)
            If clave IsNot Nothing AndAlso clave.CanFocus Then clave.Focus()
        End Sub

#End Region

#Region "Teclas de función y ventanas"

        Private Sub Host_KeyDown(sender As Object, e As KeyEventArgs)
            If Anulado OrElse e.Modifiers <> Keys.None OrElse e.KeyCode < Keys.F1 OrElse e.KeyCode > Keys.F9 OrElse e.KeyCode = Keys.F4 Then Return
            e.Handled = True
            e.SuppressKeyPress = True
            FPulsado((e.KeyCode - Keys.F1 + 1).ToString)
        End Sub

        Private Sub Barra_ButtonClick(sender As Object, e As ToolBarButtonClickEventArgs)
            Dim tecla = Etiqueta(e.Button.Tag, "FUN")
            If Not Anulado AndAlso tecla <> "" Then FPulsado(tecla)
            ' The screen's own handler of the button ran first: a file dialog it opened leaves the focus
            ' nowhere, as a message box does.
            If Not Anulado AndAlso Not Host.IsDisposed AndAlso Host.FindForm IsNot Nothing Then DevuelveFoco(Host.FindForm.ActiveControl)
        End Sub

        ''' <summary>Runs the standard action of a function key, then raises DespuesFPulsado.</summary>
        Private Sub FPulsado(Tecla As String)
            Dim foco = Enfocado()
            Formulario_FPulsado(Tecla, Host.FindForm, False)
            If Not Host.IsDisposed Then RaiseEvent DespuesFPulsado(Tecla)
            DevuelveFoco(foco)
        End Sub

        ''' <summary>The control of the host that has the focus.</summary>
        Private Function Enfocado() As Control
            Dim c = Host
            Do While c IsNot Nothing AndAlso Not c.Focused
                c = c.Controls.Cast(Of Control).FirstOrDefault(Function(h) h.ContainsFocus)
            Loop
            Return c
        End Function

        ''' <summary>Gives the focus back to a control of the host when a message box or dialog closed left it
        ''' nowhere (Mono under X without a window manager), so the keys reach the screen again.</summary>
        Private Sub DevuelveFoco(c As Control)
            If c Is Nothing OrElse c.IsDisposed OrElse Host.IsDisposed OrElse Not c.CanFocus OrElse Application.OpenForms.Cast(Of Form).Any(Function(x) x.ContainsFocus) Then Return
            Dim f = Host.FindForm
            If f IsNot Nothing Then f.Activate()
            c.Focus()
        End Sub

        ''' <summary>The standard action of function key Tecla (1 save, 2 lookup, 6 clear, 7 delete, 8 close).</summary>
        Public Sub Formulario_FPulsado(Tecla As String, Formulario As Form, p3 As Boolean)
            If APSB Then Return
            Select Case Tecla
                Case "1" : Almacena(False, False)
                Case "2" : If Not F2ESP Then AbreVentana()
                Case "6" : If ValidaActivo() AndAlso Descartar() Then Limpia()
                Case "7" : Elimina()
                Case "8"
                    ' With no unsaved work the screen is cleared first, so closing doesn't ask.
                    If Not ValidaActivo() Then Return
                    If Not Modificado AndAlso Estado <> "S/I" Then Limpia()
                    If Formulario IsNot Nothing Then Formulario.Close()
            End Select
        End Sub

        ''' <summary>F2: the lookup of the focused control, or of the current column of the focused grid.</summary>
        Private Sub AbreVentana()
            Dim c = Orden.FirstOrDefault(Function(x) x.ContainsFocus)
            If c Is Nothing Then Return
            Inicializa(c)
            Dim g = TryCast(c, TSRejilla)
            If g IsNot Nothing Then
                Dim d = g.DesplegableActual()
                If d IsNot Nothing Then g.AbreDesplegable(d)
            ElseIf TypeOf c Is C1DropDownControl Then
                CType(c, C1DropDownControl).OpenDropDown()
            ElseIf Ventanas.ContainsKey(c) Then
                Ventanas(c).Abre_Ventana("", "")
                If Ventanas(c).sValorRetorno <> "" Then AsignaDesdeVentana(c, Ventanas(c).sValorRetorno)
            End If
        End Sub

        ''' <summary>Registers the lookup window of a field (Campo) or of a drop-down (Desplegable); its query is SELECT Campos FROM Tablas WHERE Condicion ORDER BY Orden.</summary>
        Public Sub AnadeVentanas(Campo As String, Formulario As Form, Conexion As MySqlConnection, Optional Campos As String = "*", Optional Tablas As String = "",
                                 Optional Orden As String = "", Optional Condicion As String = "", Optional CampoRetorno As String = "", Optional p9 As Boolean = False, Optional Desplegable As tsDropDown = Nothing)
            Dim c As Control = Desplegable
            If c Is Nothing AndAlso colControles.Contains(Campo) Then c = colControles(Campo)
            If c Is Nothing Then Return
            Ventanas(c) = New clVentana(Me, Campo, Formulario, Conexion, Campos, Tablas, Orden, Condicion, CampoRetorno, p9, Desplegable)
            Dim dd = TryCast(c, C1DropDownControl)
            If dd IsNot Nothing AndAlso TypeOf Formulario Is DropDownForm Then dd.DropDownForm = Formulario
        End Sub

        ''' <summary>A value chosen in a lookup goes into its control (then on as if typed) or its grid cell.</summary>
        Friend Sub AsignaDesdeVentana(Propietario As Control, Valor As Object)
            Dim d = TryCast(Propietario, tsDropDown)
            If d IsNot Nothing AndAlso d.Rejilla IsNot Nothing Then
                d.Rejilla.Focus()
                d.Rejilla.AsignaValor(d.Rejilla.Columns(d.ColumnaEnlazada), Valor)
            Else
                PonValorControl(Propietario, Valor)
                Propietario.Focus()
                Siguiente(Propietario)
            End If
        End Sub

        ''' <summary>Puts a value into a header column (EnFila) and/or its control (EnControl), raising DespuesAsignarValor when asked.</summary>
        Public Sub AsignaValorAFila(Fila As DataRow, Campo As String, Valor As Object, Optional EnFila As Boolean = True, Optional EnControl As Boolean = True, Optional Lanzar As Boolean = False)
            If EnFila AndAlso Fila IsNot Nothing AndAlso Not Campo.StartsWith("N-E:", StringComparison.OrdinalIgnoreCase) AndAlso Fila.Table.Columns.Contains(Campo) Then
                Fila(Campo) = ValorParaFila(Valor, Fila.Table.Columns(Campo))
            End If
            If Not colControles.Contains(Campo) Then Return
            Dim c As Control = colControles(Campo)
            If EnControl Then
                PonValorControl(c, Valor)
                Aceptado(c) = ValorControl(c)
            End If
            If Lanzar Then RaiseEvent DespuesAsignarValor(c)
        End Sub

#End Region

#Region "Permisos"

        ''' <summary>Whether the user, or the user's group, holds the permission Codigo of type Tipo (table autorizaciones).</summary>
        Public Function CompruebaPermisos(Codigo As String, idUsuario As Long, Tipo As TiposPermisosEnum) As Boolean
            Return Permite({"OtrosPermisos", "PermitirConsultas", "PermitirModificaciones"}(Tipo), Codigo, idUsuario)
        End Function

        Private Function Permite(Columna As String, Optional Codigo As String = Nothing, Optional Usuario As Long = -1) As Boolean
            If Codigo Is Nothing Then Codigo = CodigoPermiso
            If Usuario = -1 Then Usuario = idUsuario
            If Codigo = "" Then Return True
            Dim cmd As New MySqlCommand("SELECT COUNT(*) FROM autorizaciones WHERE CodigoPermiso = @c AND `" & Columna & "` <> 0 AND " &
                                        "((Tipo = 'USUARIO' AND idUsuarioOGrupo = @u) OR (Tipo = 'GRUPO' AND idUsuarioOGrupo IN (SELECT idGrupo FROM usuarios WHERE idUsuarios = @u)))", bdConexion)
            cmd.Parameters.AddWithValue("@c", Codigo)
            cmd.Parameters.AddWithValue("@u", Usuario)
            Return CLng(cmd.ExecuteScalar()) > 0
        End Function

#End Region

    End Class

End Namespace
