' Data model of database asajasocios: the entity sets, AddToX methods and SaveChanges that the plug-in
' uses, written over MySql.Data. An entity class is named after its table and each property after a column.
Imports System.Reflection
Imports MySql.Data.MySqlClient

Namespace Global.BBDDTaltatecSocios

    Public Class Utilidades

        ''' <summary>
        ''' Each call builds a new context with empty caches, so objects read through one context
        ''' are not tracked by another.
        ''' </summary>
        Public Shared Function Conectar(bd As norbeno.Datos.BBDD) As asajasociosEntities
            Return New asajasociosEntities(bd)
        End Function

    End Class

    ''' <summary>
    ''' Keeps one cached list per table read, the objects queued for insert, and a snapshot of
    ''' values for each tracked object. SaveChanges turns differences from those snapshots into
    ''' UPDATE statements.
    ''' </summary>
    Public Class asajasociosEntities

        ' Key column of the classes that have one; an Integer key is the table's auto-increment id.
        Private Shared ReadOnly Claves As New Dictionary(Of Type, String) From {
            {GetType(enumeraciones), "idenumeracion"}, {GetType(recibos), "CodigoRecibo"}, {GetType(ficheros), "idFichero"}}

        ''' <summary>
        ''' The connection string is built once. Conjunto and SaveChanges each open and close their
        ''' own connection with it.
        ''' </summary>
        Private ReadOnly CadenaConexion As String
        ''' <summary>
        ''' Holds one list per entity type. It is filled the first time the type is read and is
        ''' never refreshed within the same context.
        ''' </summary>
        Private ReadOnly Conjuntos As New Dictionary(Of Type, IList)
        ''' <summary>
        ''' Holds objects waiting to be inserted, in the order they were added. It is cleared only
        ''' after SaveChanges commits.
        ''' </summary>
        Private ReadOnly Nuevos As New List(Of Object)
        ' Objects read or saved, with the property values they had then.
        Private ReadOnly Leidos As New Dictionary(Of Object, Object())

        Public Sub New(bd As norbeno.Datos.BBDD)
            CadenaConexion = tsl5.bbdd.GeneraConnectionStringMySQL(bd.Servidor, bd.DataBase, bd.Usuario, bd.Password, bd.Puerto, 60)
        End Sub

        ''' <summary>A new context on the same database as Otro.</summary>
        Public Sub New(Otro As asajasociosEntities)
            ' Only the connection string is copied. Caches and tracked objects start empty, so
            ' changes made to objects read through Otro are not saved by this context.
            CadenaConexion = Otro.CadenaConexion
        End Sub

        ''' <summary>
        ''' The first access loads the whole enumeraciones table. Later accesses return the same
        ''' cached list, and changes to its objects are picked up by SaveChanges.
        ''' </summary>
        Public ReadOnly Property enumeraciones As IEnumerable(Of enumeraciones)
            Get
                Return Conjunto(Of enumeraciones)()
            End Get
        End Property

        Public ReadOnly Property recibos As IEnumerable(Of recibos)
            Get
                Return Conjunto(Of recibos)()
            End Get
        End Property

        ''' <summary>
        ''' Nothing is written here. The object waits in Nuevos until SaveChanges.
        ''' </summary>
        Public Sub AddToficheros(Fichero As ficheros)
            Nuevos.Add(Fichero)
        End Sub

        Public Sub AddTohistoricoentidades(Historico As historicoentidades)
            Nuevos.Add(Historico)
        End Sub

        Public Sub AddTomovimientosrecibos(Movimiento As movimientosrecibos)
            Nuevos.Add(Movimiento)
        End Sub

        ''' <summary>
        ''' Inserts the added objects (filling their auto-increment id) and updates the changed columns of
        ''' the objects read, in one transaction. Returns the number of rows written.
        ''' </summary>
        Public Function SaveChanges() As Integer
            ' Sums the affected-row counts of every INSERT and UPDATE.
            Dim Filas As Integer
            Using cn As New MySqlConnection(CadenaConexion)
                cn.Open()
                ' Everything is written in one transaction. If any command throws, the transaction
                ' is disposed without Commit, so nothing is kept. Nuevos and the snapshots are
                ' then also left unchanged, and a retry sends the same statements again.
                Using tr = cn.BeginTransaction()
                    For Each e In Nuevos
                        ' Only the auto-increment key is left out, so the database assigns it. A
                        ' String key such as CodigoRecibo is inserted like any other column.
                        Dim Props = e.GetType.GetProperties.Where(Function(p) Not EsAutonumerico(p)).ToArray
                        ' Table and column names are taken from the class name and property names,
                        ' which must match the database exactly.
                        Dim cmd As New MySqlCommand("INSERT INTO " & e.GetType.Name & " (" & String.Join(", ", Props.Select(Function(p) p.Name)) &
                                                    ") VALUES (" & String.Join(", ", Props.Select(Function(p) "@" & p.Name)) & ")", cn, tr)
                        For Each p In Props
                            ' Replaces Nothing with DBNull, because a parameter whose value is
                            ' Nothing does not write NULL.
                            cmd.Parameters.AddWithValue("@" & p.Name, If(p.GetValue(e), DBNull.Value))
                        Next
                        Filas += cmd.ExecuteNonQuery()
                        ' Finds the auto-increment key, if the type has one, and stores the new id
                        ' so the object can be tracked and updated later.
                        Dim Id = e.GetType.GetProperties.FirstOrDefault(AddressOf EsAutonumerico)
                        If Id IsNot Nothing Then Id.SetValue(e, CInt(cmd.LastInsertedId))
                    Next
                    ' For each tracked object, current values are compared with the snapshot. Both
                    ' arrays come from GetProperties, so index i refers to the same property in
                    ' each.
                    For Each Par In Leidos
                        Dim Props = Par.Key.GetType.GetProperties
                        Dim Valores = Valores_(Par.Key)
                        ' Shared Equals compares the boxed values, so two Nothing values count as
                        ' equal. Example: if only FechaUltimoMovimientoEconomico (index 2) of a
                        ' recibos changed, Cambiadas is {2}, giving "UPDATE recibos SET
                        ' FechaUltimoMovimientoEconomico=@p2 WHERE CodigoRecibo=@clave".
                        Dim Cambiadas = Enumerable.Range(0, Props.Length).Where(Function(i) Not Equals(Valores(i), Par.Value(i))).ToArray
                        If Cambiadas.Length = 0 Then Continue For
                        ' Leidos only holds objects read by Conjunto, which are of keyed types, or
                        ' inserted objects whose type is in Claves. So this lookup always finds a
                        ' key.
                        Dim Clave = Claves(Par.Key.GetType)
                        Dim cmd As New MySqlCommand("UPDATE " & Par.Key.GetType.Name & " SET " & String.Join(", ", Cambiadas.Select(Function(i) Props(i).Name & "=@p" & i)) &
                                                    " WHERE " & Clave & "=@clave", cn, tr)
                        For Each i In Cambiadas
                            cmd.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                        Next
                        ' The key value comes from the snapshot, not the current object, so the
                        ' row is still found if the key property itself was changed.
                        cmd.Parameters.AddWithValue("@clave", Par.Value(Array.FindIndex(Props, Function(p) p.Name = Clave)))
                        Filas += cmd.ExecuteNonQuery()
                    Next
                    tr.Commit()
                End Using
            End Using
            ' After the commit, inserted keyed objects and all read objects get a fresh snapshot,
            ' so the next SaveChanges writes only later changes. ToArray copies the keys first
            ' because the loop assigns into Leidos while going through them.
            For Each e In Nuevos.Where(Function(o) Claves.ContainsKey(o.GetType)).Concat(Leidos.Keys.ToArray)
                Leidos(e) = Valores_(e)
            Next
            Nuevos.Clear()
            Return Filas
        End Function

        ' The whole table (only the columns the class has), read once per context.
        Private Function Conjunto(Of T As New)() As List(Of T)
            ' On a cache hit the same list is returned, and rows changed in the database since
            ' then are not seen.
            If Conjuntos.ContainsKey(GetType(T)) Then Return Conjuntos(GetType(T))
            Dim Lista As New List(Of T)
            Dim Props = GetType(T).GetProperties
            Using cn As New MySqlConnection(CadenaConexion)
                cn.Open()
                ' Columns are selected in property order, so reader ordinal i matches Props(i).
                Using rd = New MySqlCommand("SELECT " & String.Join(", ", Props.Select(Function(p) p.Name)) & " FROM " & GetType(T).Name, cn).ExecuteReader
                    While rd.Read
                        Dim e As New T
                        For i = 0 To Props.Length - 1
                            ' A NULL column leaves the property at its default. Convert.ChangeType
                            ' cannot target Nullable(Of T), so the value is converted to the
                            ' underlying type. For example, an Integer? property gets an Integer
                            ' that is then stored as Integer?.
                            If Not rd.IsDBNull(i) Then Props(i).SetValue(e, Convert.ChangeType(rd.GetValue(i), If(Nullable.GetUnderlyingType(Props(i).PropertyType), Props(i).PropertyType)))
                        Next
                        ' Takes the snapshot that SaveChanges later compares against. Every object
                        ' read is tracked.
                        Leidos(e) = Valores_(e)
                        Lista.Add(e)
                    End While
                End Using
            End Using
            Conjuntos(GetType(T)) = Lista
            Return Lista
        End Function

        Private Shared Function EsAutonumerico(p As PropertyInfo) As Boolean
            ' Returns True only for a key from Claves whose type is Integer, that is,
            ' idenumeracion and idFichero. CodigoRecibo does not qualify.
            Return Claves.ContainsKey(p.DeclaringType) AndAlso Claves(p.DeclaringType) = p.Name AndAlso p.PropertyType Is GetType(Integer)
        End Function

        Private Shared Function Valores_(e As Object) As Object()
            ' Returns the values in GetProperties order, the same order used for the INSERT,
            ' UPDATE and SELECT column lists.
            Return e.GetType.GetProperties.Select(Function(p) p.GetValue(e)).ToArray
        End Function

    End Class

End Namespace
