' Stand-in for the maker's cablin library (not to be had): the data and utility members of its helper
' module clFuncionesGenericas. The form-framework members of the same module are in another file.
' FechaMySQL, FechaEnCastellano, ObtieneFicheroAleatorio and ByteArrayAFichero live in tsl5 only: files
' that import both would find them twice.
Imports System.Data.Common
Imports System.Globalization
Imports MySql.Data.MySqlClient

Namespace cablin

    Partial Public Module clFuncionesGenericas

        ''' <summary>
        ''' First row of SELECT * FROM Tabla WHERE Condicion (which may end in ORDER BY), or Nothing. With
        ''' CampoContador (the counter form, e.g. constantesl K.SOC VAN) the row comes back with that column
        ''' advanced by Incremento; with Grabar the advanced value is stored first. p7 and p8 are passed by
        ''' the callers but their meaning can't be read from them.
        ''' </summary>
        Public Function Lee_Registro(bd As MySqlConnection, Tabla As String, Condicion As String, Optional CampoContador As String = "",
                                     Optional Incremento As Integer = 0, Optional Grabar As Boolean = False,
                                     Optional p7 As Boolean = True, Optional p8 As Object = Nothing) As DataRow
            If CampoContador <> "" AndAlso Grabar Then
                Dim cmd As New MySqlCommand("UPDATE " & Tabla & " SET " & CampoContador & "=" & CampoContador & "+@Incremento WHERE " & Condicion, bd)
                cmd.Parameters.AddWithValue("@Incremento", Incremento)
                cmd.ExecuteNonQuery()
            End If
            Dim dt = LeeTabla(bd, "SELECT * FROM " & Tabla & " WHERE " & Condicion & " LIMIT 1", False)
            If dt.Rows.Count = 0 Then Return Nothing
            Dim fila = dt.Rows(0)
            If CampoContador <> "" AndAlso Not Grabar Then fila(CampoContador) = fila(CampoContador) + Incremento
            Return fila
        End Function

        Public Function LeeRegistroMySQL(bd As MySqlConnection, Tabla As String, Condicion As String, Optional CampoContador As String = "",
                                         Optional Incremento As Integer = 0, Optional Grabar As Boolean = False,
                                         Optional p7 As Boolean = True, Optional p8 As Object = Nothing) As DataRow
            Return Lee_Registro(bd, Tabla, Condicion, CampoContador, Incremento, Grabar, p7, p8)
        End Function

        ''' <summary>Rows of SELECT * FROM Tabla WHERE Condicion [ORDER BY Orden]; empty when none match.</summary>
        Public Function LeeRegistrosMYSQL(bd As MySqlConnection, Tabla As String, Condicion As String, Optional Orden As String = "",
                                          Optional p5 As Boolean = True) As DataTable
            Return LeeTabla(bd, "SELECT * FROM " & Tabla & " WHERE " & Condicion & If(Orden <> "", " ORDER BY " & Orden, ""), False)
        End Function

        ''' <summary>First row of a query, or Nothing. Every column is writable (callers fill in nulls).</summary>
        Public Function LeeRegistroSQLMySQL(bd As MySqlConnection, Sql As String, Optional p3 As Boolean = True) As DataRow
            Dim dt = LeeTabla(bd, Sql, False)
            Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0))
        End Function

        ''' <summary>
        ''' The rows of a query as table NombreTabla of a DataSet named NombreDataSet; with ConClaves the
        ''' table carries the key and unique information of its source.
        ''' </summary>
        Public Function LeeRegistrosSQLMySQL(bd As MySqlConnection, Sql As String, Optional ConClaves As Boolean = True,
                                             Optional NombreDataSet As String = "NewDataSet", Optional NombreTabla As String = "Table") As DataTable
            Dim ds As New DataSet(NombreDataSet)
            ds.Tables.Add(LeeTabla(bd, Sql, ConClaves))
            ds.Tables(0).TableName = NombreTabla
            Return ds.Tables(0)
        End Function

        Private Function LeeTabla(bd As MySqlConnection, Sql As String, ConClaves As Boolean) As DataTable
            Dim da As New MySqlDataAdapter(Sql, bd)
            If ConClaves Then da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            Dim dt As New DataTable
            da.Fill(dt)
            Return dt
        End Function

        ''' <summary>Runs a statement; returns the rows affected. p3 and p4 are passed but their meaning is unknown.</summary>
        Public Function EjecutaSqlMySQL(bd As MySqlConnection, Sql As String, Optional p3 As Boolean = False, Optional p4 As Boolean = False) As Integer
            Return New MySqlCommand(Sql, bd).ExecuteNonQuery()
        End Function

        ''' <summary>Fills table Tabla of ds; Timeout is the command timeout in seconds.</summary>
        Public Sub TSFill(Adaptador As DbDataAdapter, ds As DataSet, Tabla As String, Timeout As Integer)
            DirectCast(Adaptador, IDbDataAdapter).SelectCommand.CommandTimeout = Timeout
            Adaptador.Fill(ds, Tabla)
        End Sub

        ''' <summary>Adds the schema (columns, keys, constraints) of the adapter's query as table Tabla of ds, no rows.</summary>
        Public Sub TSFillSchema(Adaptador As DbDataAdapter, ds As DataSet, Tipo As SchemaType, Tabla As String, Timeout As Integer)
            DirectCast(Adaptador, IDbDataAdapter).SelectCommand.CommandTimeout = Timeout
            Adaptador.FillSchema(ds, Tipo, Tabla)
        End Sub

        Public Sub TSFillMySQL(Adaptador As MySqlDataAdapter, ds As DataSet, Tabla As String, Timeout As Integer)
            TSFill(Adaptador, ds, Tabla, Timeout)
        End Sub

        Public Sub TSFillSchemaMySQL(Adaptador As MySqlDataAdapter, ds As DataSet, Tipo As SchemaType, Tabla As String, Timeout As Integer)
            TSFillSchema(Adaptador, ds, Tipo, Tabla, Timeout)
        End Sub

        ''' <summary>
        ''' A date and time for SQL text, as digits only (yyyyMMddHHmmss): MySQL reads it as a datetime both
        ''' bare and between quotes, and the callers do both.
        ''' </summary>
        Public Function FechaHoraMySQL(Fecha As Date) As String
            Return Fecha.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Value of Clave in a "KEY:value|KEY:value" tag (key case-insensitive, split on the first ':'); "" when missing.</summary>
        Public Function Ttag(Tag As Object, Clave As String) As String
            For Each parte In Convert.ToString(Tag).Split("|"c)
                Dim i = parte.IndexOf(":"c)
                If i >= 0 AndAlso String.Equals(parte.Substring(0, i), Clave, StringComparison.OrdinalIgnoreCase) Then Return parte.Substring(i + 1)
            Next
            Return ""
        End Function

        Public Function FicheroAArrayBytes(Ruta As String) As Byte()
            Return IO.File.ReadAllBytes(Ruta)
        End Function

        ''' <summary>
        ''' A DNI (8 digits) or NIE (X/Y/Z and 7 digits) with its control letter, replacing any letter it had;
        ''' anything else comes back as it was.
        ''' </summary>
        Public Function CalculoLetraCif(Documento As String) As String
            Dim s = Documento.Trim.ToUpper
            If s.Length > 1 AndAlso Char.IsLetter(s(s.Length - 1)) Then s = s.Substring(0, s.Length - 1)
            Dim numero = s
            If numero <> "" AndAlso "XYZ".Contains(numero(0)) Then numero = "XYZ".IndexOf(numero(0)) & numero.Substring(1)
            If numero = "" OrElse Not numero.All(AddressOf Char.IsDigit) Then Return Documento
            If s = numero Then s = s.PadLeft(8, "0"c)
            Return s & "TRWAGMYFPDXBNJZSQVHLCKE"(CInt(CLng(numero) Mod 23))
        End Function

    End Module

End Namespace
