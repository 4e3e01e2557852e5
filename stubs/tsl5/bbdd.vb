' Stand-in for the maker's tsl5 library (not to be had): its MySQL helpers (tsl5.bbdd). bbdd is a
' namespace holding a module: files importing tsl5 and tsl5.Datos bind "bbdd" to tsl5.Datos.BBDD (names
' are case-insensitive and a type wins over a namespace), which hands on the two members they call.
Imports System.Globalization
Imports System.Text
Imports MySql.Data.MySqlClient

Namespace tsl5.bbdd

    Public Module Generales

        ''' <summary>Connection string for MySQL/MariaDB without SSL (SslMode=None, which the builder writes as Disabled), in utf8mb4 so that Spanish text keeps its letters; Timeout in seconds.</summary>
        Public Function GeneraConnectionStringMySQL(Servidor As String, BaseDatos As String, Usuario As String, Password As String,
                                                    Puerto As Integer, Timeout As Integer) As String
            Dim csb As New MySqlConnectionStringBuilder With {.Server = Servidor, .Database = BaseDatos, .UserID = Usuario, .Password = Password,
                .Port = CUInt(Puerto), .ConnectionTimeout = CUInt(Timeout), .SslMode = MySqlSslMode.Disabled, .CharacterSet = "utf8mb4"}
            Return csb.ConnectionString
        End Function

        ''' <summary>
        ''' A date for SQL text, as digits only (yyyyMMdd): MySQL reads it as that date both bare and
        ''' between quotes, and the callers do both.
        ''' </summary>
        Public Function FechaMySQL(Fecha As Date) As String
            Return Fecha.ToString("yyyyMMdd", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Runs a statement whose "?" placeholders take Parametros in order; returns the rows affected.</summary>
        Public Function EjecutaComandoMysql(cn As MySqlConnection, Sql As String, Parametros As Object()) As Integer
            Return Comando(cn, Sql, Parametros).ExecuteNonQuery()
        End Function

        ''' <summary>First row of a query with "?" placeholders (Parametros: Nothing, one value or an Object()), or Nothing.</summary>
        Public Function ObtienePrimeraFilaMysql(cn As MySqlConnection, Sql As String, Parametros As Object) As DataRow
            Dim dt = ObtieneTablaMysql(cn, Sql, Parametros)
            Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0))
        End Function

        Public Function ObtieneTablaMysql(cn As MySqlConnection, Sql As String, Parametros As Object) As DataTable
            Dim dt As New DataTable
            Call New MySqlDataAdapter(Comando(cn, Sql, Parametros)).Fill(dt)
            Return dt
        End Function

        ' Each "?" outside quotes becomes @p0, @p1... bound to the values in order.
        Private Function Comando(cn As MySqlConnection, Sql As String, Parametros As Object) As MySqlCommand
            Dim valores As Object() = If(Parametros Is Nothing, New Object() {}, If(TypeOf Parametros Is Object(), Parametros, New Object() {Parametros}))
            Dim sb As New StringBuilder, comilla As Char = Nothing, n = 0
            For Each c In Sql
                If comilla <> Nothing Then
                    If c = comilla Then comilla = Nothing
                ElseIf c = "'"c OrElse c = """"c OrElse c = "`"c Then
                    comilla = c
                ElseIf c = "?"c Then
                    sb.Append("@p" & n)
                    n += 1
                    Continue For
                End If
                sb.Append(c)
            Next
            Dim cmd As New MySqlCommand(sb.ToString, cn)
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(valores(i), DBNull.Value))
            Next
            Return cmd
        End Function

    End Module

End Namespace
