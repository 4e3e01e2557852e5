' Builds two text reports on members and their receipts and shows each in a modal frmMensajes
' dialog. Each routine opens a MySQL connection from the first database entry of the client
' descriptor. It then looks up movement-type and payment-form ids by their Codigo in the
' enumeraciones table and splices those ids into aggregate SQL over recibos, entidades, fincas and
' movimientosrecibos. InformeGlobal reports active members, their hectares by crop type, and a
' table of receipt counts and amounts by state. InformeDevueltosPendientes splits pending and
' returned receipts by whether the member has a leaving date. The two routines share no state, and
' any exception is reported in a message box instead of propagating to the caller.
Imports System.Data.OleDb
Imports C1.C1Excel
Imports C1.Win.C1TrueDBGrid
Imports BBDDTaltatecSocios
Imports clVariablesGlobales
Imports System.Text.RegularExpressions
Imports System.Math
Imports MySql.Data.MySqlClient
Imports mshtml
Imports ClosedXML.Excel

Partial Public Class ProcesosClienteTaltatecSocios

    ''' <summary>
    ''' Builds a report of active members and their hectare totals, then a fixed-width table of
    ''' receipt counts and amounts, from one connection that stays open until the dialog closes. It
    ''' only reads dcn.BasesDatos(0), so the descriptor needs at least one database entry. Any
    ''' failure, from the connection to the last query, ends the report through the Catch, and
    ''' nothing is shown but the error text.
    ''' </summary>
    Public Shared Sub InformeGlobal(ByVal dcn As tsl5.Datos.DatosConexionCliente)
        Try

            ' The Using block disposes the connection on every exit path, including when a query
            ' or the dialog throws.
            Using Cnn = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
                Cnn.Open()

                ' Every later query concatenates these ids into its SQL, so they must be read
                ' first, and a failing lookup aborts the whole report. The variables hold the ids
                ' of the codes shown, whatever their names suggest; for example,
                ' idMovimientoRecibo holds the id for MOVREC.DEVBAN.
                Dim idOperacionEconomicaCargo As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.EC'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                Dim idMovimientoRecibo As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.DEVBAN'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                Dim idMovimientoReconocimiento As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.PAG'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                Dim idMovimientoReconocimientoPasoCobro As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.PASCOB'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                Dim idMovimientoRecibosAnulados As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.ANUREC'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                Dim idMovimientoCargoDevoluciones As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.CDPP'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                Dim idFormaPagoCargo As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='FORPAG.CD'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                Dim idFormaPagoDomiciliacion As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='FORPAG.DOMICILIACION'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()

                Dim Registro As DataRow
                ' The inner query keeps entities with no fechabaja and a non-null numerosocio and
                ' groups them by codigoentidad, giving one row per member with that member's
                ' summed finca hectares. The left join keeps members without fincas; their sums
                ' are NULL, which the outer SUM ignores. Example: two members, one with fincas
                ' totalling 10.5 hectares and one with none, give NumeroSocios 2 and Total 10.5.
                Registro = cablin.clFuncionesGenericas.LeeRegistroSQLMySQL(Cnn, "select count(sumafincas.codigoentidad) as NumeroSocios, sum(TotalExtensivoRegadio) as TotalExtensivoRegadio, sum(TotalExtensivoSecano) as totalExtensivoSecano, sum(TotalOlivarSecano) as totalOlivarSecano, sum(TotalOlivarRegadio) as totalOlivarRegadio, sum(TotalDehesa) as TotalDehesa, sum(TotalFrutal) as TotalFrutal, Sum(Total) as Total from (select entidades.*, sum(fincas.HasExtensivoRegadio) as TotalExtensivoRegadio, sum(HasExtensivoSecano) as totalExtensivoSecano, sum(HasOlivarSecano) as totalOlivarSecano, sum(HasOlivarRegadio) as totalOlivarRegadio, sum(HasDehesa) as TotalDehesa, sum(HasFrutal) as TotalFrutal, Sum(TotalHas) as Total  from entidades left join fincas on entidades.codigoentidad=fincas.codigoentidad where entidades.fechabaja is null and not numerosocio is null group by entidades.codigoentidad) as sumafincas", True)

                ' FormatNumber uses 0 decimals here (2 for hectares), no parentheses for negatives
                ' and digit grouping. PadLeft(12) right-aligns the value in a 12-character column,
                ' so 1234 shown as "1.234" gets seven leading spaces. The separator characters
                ' follow the current culture.
                Dim Mensaje As String = "Nº Socios (Dados de alta)..: " & FormatNumber(Registro.Item("NumeroSocios"), 0, TriState.UseDefault, TriState.False, TriState.True).PadLeft(12, " ") & vbCrLf
                Mensaje = Mensaje & "     Extensivo Regadío.....: " & FormatNumber(Registro.Item("TotalExtensivoRegadio"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(12, " ") & vbCrLf
                Mensaje = Mensaje & "     Extensivo Secano......: " & FormatNumber(Registro.Item("TotalExtensivoSecano"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(12, " ") & vbCrLf
                Mensaje = Mensaje & "     Olivar Regadío........: " & FormatNumber(Registro.Item("TotalOlivarRegadio"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(12, " ") & vbCrLf
                Mensaje = Mensaje & "     Olivar Secano.........: " & FormatNumber(Registro.Item("TotalOlivarSecano"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(12, " ") & vbCrLf
                Mensaje = Mensaje & "     Dehesa................: " & FormatNumber(Registro.Item("TotalDehesa"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(12, " ") & vbCrLf
                Mensaje = Mensaje & "     Frutal................: " & FormatNumber(Registro.Item("TotalFrutal"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(12, " ") & vbCrLf
                Mensaje = Mensaje & "     Total.................: " & FormatNumber(Registro.Item("Total"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(12, " ") & vbCrLf & vbCrLf

                ' Header of the receipt table; each following row pads its count and its amount to
                ' 20 characters so they line up under these headings.
                Mensaje &= "     ESTADÍSTICAS DE RECIBOS" & vbCrLf
                Mensaje &= "     CONCEPTO                                                   Nº RECIBOS             IMPORTE" & vbCrLf
                Mensaje &= "     =========================================================================================" & vbCrLf

                ' Counts unpaid, non-annulled receipts that have a MOVREC.DEVBAN movement at any
                ' time, or whose last economic movement is MOVREC.CDPP. The join to
                ' movimientosrecibos yields one row per matching movement. The DISTINCT subquery
                ' collapses these to one row per receipt before counting, so a receipt with two
                ' DEVBAN movements counts once.
                Registro = cablin.clFuncionesGenericas.LeeRegistroSQLMySQL(Cnn, "select count(codigorecibo) as numerorecibos, sum(Importe) as Total from (SELECT distinct recibos.CodigoRecibo, recibos.importe FROM recibos inner join movimientosrecibos on movimientosrecibos.codigorecibo=recibos.codigorecibo where recibos.FechaPago is null and recibos.FechaAnulacion is null and (movimientosrecibos.idTipoMovimiento=" & idMovimientoRecibo & " or recibos.idUltimoMovimientoEconomico=" & idMovimientoCargoDevoluciones & ")) as impagados", True)
                ' SUM over no rows is NULL while COUNT is 0, so the total is replaced with 0 to
                ' give FormatNumber a number; the same guard follows every later query.
                If Registro.Item("Total") Is DBNull.Value Then Registro.Item("Total") = 0
                Mensaje = Mensaje & "     RECIBOS IMPAGADOS                                " & FormatNumber(Registro.Item("numerorecibos"), 0, TriState.UseDefault, TriState.False, TriState.True).PadLeft(20, " ") & FormatNumber(Registro.Item("Total"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(20, " ") & vbCrLf

                ' Only receipts whose last economic movement is MOVREC.DEVBAN and whose payment
                ' form is FORPAG.DOMICILIACION. This is a subset of the first row, so the table's
                ' rows overlap and are not meant to add up.
                Registro = cablin.clFuncionesGenericas.LeeRegistroSQLMySQL(Cnn, "select count(codigorecibo) as numerorecibos, sum(importe) as total from recibos where recibos.fechapago is null and recibos.fechaanulacion is null and recibos.idUltimoMovimientoEconomico=" & idMovimientoRecibo & " and recibos.idFormaPago=" & idFormaPagoDomiciliacion, True)
                If Registro.Item("Total") Is DBNull.Value Then Registro.Item("Total") = 0
                Mensaje = Mensaje & "     RECIBOS DEVUELTOS DE BANCO                       " & FormatNumber(Registro.Item("numerorecibos"), 0, TriState.UseDefault, TriState.False, TriState.True).PadLeft(20, " ") & FormatNumber(Registro.Item("Total"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(20, " ") & vbCrLf

                ' Receipts whose last movement is MOVREC.CDPP with any payment form, plus those
                ' last moved by MOVREC.DEVBAN whose payment form is FORPAG.CD.
                Registro = cablin.clFuncionesGenericas.LeeRegistroSQLMySQL(Cnn, "select count(codigorecibo) as numerorecibos, sum(importe) as total from recibos where recibos.fechapago is null and recibos.fechaanulacion is null and (recibos.idUltimoMovimientoEconomico=" & idMovimientoCargoDevoluciones & " or (recibos.idUltimoMovimientoEconomico=" & idMovimientoRecibo & " and recibos.idFormaPago=" & idFormaPagoCargo & "))", True)
                If Registro.Item("Total") Is DBNull.Value Then Registro.Item("Total") = 0
                Mensaje = Mensaje & "     RECIBOS CONTADO PENDIENTES DE COBRO              " & FormatNumber(Registro.Item("numerorecibos"), 0, TriState.UseDefault, TriState.False, TriState.True).PadLeft(20, " ") & FormatNumber(Registro.Item("Total"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(20, " ") & vbCrLf

                ' The inner join with "not fechabaja is null" restricts this row to members who
                ' have a leaving date. It counts their unpaid, non-annulled receipts last moved by
                ' MOVREC.DEVBAN or MOVREC.CDPP.
                Registro = cablin.clFuncionesGenericas.LeeRegistroSQLMySQL(Cnn, "select count(codigorecibo) as numerorecibos, sum(importe) as total from recibos inner join entidades on entidades.CodigoEntidad=recibos.codigoentidad where not entidades.fechabaja is null and recibos.fechapago is null and recibos.fechaanulacion is null and (recibos.idUltimoMovimientoEconomico=" & idMovimientoRecibo & " or recibos.idUltimoMovimientoEconomico=" & idMovimientoCargoDevoluciones & ")", True)
                If Registro.Item("Total") Is DBNull.Value Then Registro.Item("Total") = 0
                Mensaje = Mensaje & "     RECIBOS PENDIENTES DE SOCIOS DE BAJA             " & FormatNumber(Registro.Item("numerorecibos"), 0, TriState.UseDefault, TriState.False, TriState.True).PadLeft(20, " ") & FormatNumber(Registro.Item("Total"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(20, " ") & vbCrLf

                ' Reads recibosultimomovimiento, whose idultimotipomovimiento gives the latest
                ' movement type. It counts unpaid, non-annulled receipts that once had a
                ' MOVREC.DEVBAN movement and now last show MOVREC.PASCOB or MOVREC.EC. DISTINCT
                ' again removes the duplicates the movement join creates.
                Registro = cablin.clFuncionesGenericas.LeeRegistroSQLMySQL(Cnn, "select count(codigorecibo) as numerorecibos, sum(importe) as total from (SELECT distinct recibosultimomovimiento.CodigoRecibo, recibosultimomovimiento.importe FROM recibosultimomovimiento inner join movimientosrecibos on movimientosrecibos.codigorecibo=recibosultimomovimiento.codigorecibo where recibosultimomovimiento.FechaPago is null and recibosultimomovimiento.FechaAnulacion is null and movimientosrecibos.idTipoMovimiento=" & idMovimientoRecibo & " and (recibosultimomovimiento.idultimotipomovimiento=" & idMovimientoReconocimientoPasoCobro & " or recibosultimomovimiento.idUltimoTipoMovimiento=" & idOperacionEconomicaCargo & ")) as consulta", True)
                If Registro.Item("Total") Is DBNull.Value Then Registro.Item("Total") = 0
                Mensaje = Mensaje & "     RECIBOS DEVUELTOS ENVIADOS DE NUEVO AL COBRO     " & FormatNumber(Registro.Item("numerorecibos"), 0, TriState.UseDefault, TriState.False, TriState.True).PadLeft(20, " ") & FormatNumber(Registro.Item("Total"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(20, " ") & vbCrLf

                ' Unpaid, non-annulled receipts whose last economic movement is MOVREC.EC.
                Registro = cablin.clFuncionesGenericas.LeeRegistroSQLMySQL(Cnn, "select count(codigorecibo) as numerorecibos, sum(importe) as total from recibos where recibos.fechapago is null and recibos.fechaanulacion is null and recibos.idUltimoMovimientoEconomico=" & idOperacionEconomicaCargo, True)
                If Registro.Item("Total") Is DBNull.Value Then Registro.Item("Total") = 0
                Mensaje = Mensaje & "     RECIBOS ENVIADOS AL BANCO                        " & FormatNumber(Registro.Item("numerorecibos"), 0, TriState.UseDefault, TriState.False, TriState.True).PadLeft(20, " ") & FormatNumber(Registro.Item("Total"), 2, TriState.UseDefault, TriState.False, TriState.True).PadLeft(20, " ") & vbCrLf

                ' The text and button style are set on frmMensajes itself, not on the Mensajes
                ' variable. ShowDialog blocks inside the Using block, so the connection stays open
                ' until the user closes the dialog.
                Dim Mensajes As frmMensajes = New frmMensajes
                frmMensajes.sMensaje1 = Mensaje
                frmMensajes.Botones = MsgBoxStyle.OkOnly
                Mensajes.ShowDialog()
            End Using
        Catch ex As Exception
            ' Only the exception text is shown, with an exclamation icon and the title "Error";
            ' the report is not shown in part.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Shows four lines, each with a receipt count and an amount: pending receipts and returned
    ''' receipts, each split into members without and with a fechabaja. It uses the same connection
    ''' and lookup pattern as InformeGlobal. Errors show the message followed by the stack trace,
    ''' with no icon or title.
    ''' </summary>
    Public Shared Sub InformeDevueltosPendientes(ByVal dcn As tsl5.Datos.DatosConexionCliente)
        Try

            Using Cnn = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
                Cnn.Open()

                Dim idMovimientoCargo As String
                Dim idMovimientoDevolucion As String
                Dim idMovimientoRecibo As String
                Dim idMovimientoReconocimiento As String
                Dim idMovimientoReconocimientoPasoCobro As String
                Dim idMovimientoRecibosAnulados As String
                Dim idMovimientoCargoDevoluciones As String

                ' idMovimientoCargo, idMovimientoDevolucion and
                ' idMovimientoReconocimientoPasoCobro select the pending group; idMovimientoRecibo
                ' (MOVREC.DEVBAN) and idMovimientoCargoDevoluciones (MOVREC.CDPP) select the
                ' returned group.
                idMovimientoCargo = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.EC'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                idMovimientoDevolucion = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.GR'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                idMovimientoReconocimientoPasoCobro = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.PASCOB'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                idMovimientoRecibo = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.DEVBAN'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                idMovimientoReconocimiento = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.PAG'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                idMovimientoRecibosAnulados = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.ANUREC'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                idMovimientoCargoDevoluciones = cablin.clFuncionesGenericas.LeeRegistroMySQL(Cnn, "enumeraciones", "Codigo='MOVREC.CDPP'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()
                Dim Mensaje As String = ""

                Dim Registro As DataRow
                Dim NumeroRecibos As Integer
                Dim Importe As Double
                ' Pending receipts are those unpaid, not annulled and last moved by MOVREC.EC,
                ' MOVREC.GR or MOVREC.PASCOB. Because of the left join, "entidades.fechabaja is
                ' null" also holds when a receipt has no matching entity, so such receipts land in
                ' this active-member line.
                Registro = cablin.clFuncionesGenericas.LeeRegistroSQLMySQL(Cnn, "select count(recibos.codigorecibo) as numerorecibos, sum(Importe) as Pendiente from recibos left join entidades on entidades.codigoentidad=recibos.codigoentidad where entidades.fechabaja is null and recibos.FechaPago is null and recibos.FechaAnulacion is null and (recibos.idUltimoMovimientoEconomico= " & idMovimientoCargo & " or recibos.idUltimoMovimientoEconomico= " & idMovimientoDevolucion & " or recibos.idUltimoMovimientoEconomico= " & idMovimientoReconocimientoPasoCobro & ")", True)
                ' Both values are reset first so a previous query's figures never carry over. When
                ' nothing matches, the count is 0 but Pendiente is DBNull. Converting DBNull to
                ' Double throws, and the empty Catch swallows it, leaving Importe at 0 while
                ' NumeroRecibos already holds the count. The same pattern repeats for the other
                ' three queries.
                Try
                    NumeroRecibos = 0
                    Importe = 0
                    NumeroRecibos = Registro.Item("NumeroRecibos")
                    Importe = Registro.Item("Pendiente")
                Catch
                End Try
                ' The count and its amount share one line; the line break comes only after the
                ' amount.
                Mensaje = Mensaje & "Nº Recibos Pendientes de Pago (No devueltos) de socios de Alta : " & FormatNumber(NumeroRecibos, 0, TriState.UseDefault, TriState.False, TriState.True)
                Mensaje = Mensaje & "     Importe: " & FormatNumber(Importe, 2, TriState.UseDefault, TriState.False, TriState.True) & vbCrLf

                ' "not entidades.fechabaja is null" fails for receipts without a matching entity,
                ' so, unlike the first line, this one counts only receipts of existing members who
                ' have a leaving date.
                Registro = cablin.clFuncionesGenericas.LeeRegistroSQLMySQL(Cnn, "select count(recibos.codigorecibo) as numerorecibos, sum(Importe) as Pendiente from recibos left join entidades on entidades.codigoentidad=recibos.codigoentidad where not entidades.fechabaja is null and recibos.FechaPago is null and recibos.FechaAnulacion is null and (recibos.idUltimoMovimientoEconomico= " & idMovimientoCargo & " or recibos.idUltimoMovimientoEconomico= " & idMovimientoDevolucion & " or recibos.idUltimoMovimientoEconomico= " & idMovimientoReconocimientoPasoCobro & ")", True)
                Try
                    NumeroRecibos = 0
                    Importe = 0
                    NumeroRecibos = Registro.Item("NumeroRecibos")
                    Importe = Registro.Item("Pendiente")
                Catch
                End Try
                Mensaje = Mensaje & "Nº Recibos Pendientes de Pago (No devueltos) de socios de Baja : " & FormatNumber(NumeroRecibos, 0, TriState.UseDefault, TriState.False, TriState.True)
                Mensaje = Mensaje & "     Importe: " & FormatNumber(Importe, 2, TriState.UseDefault, TriState.False, TriState.True) & vbCrLf

                ' Returned receipts are those unpaid, not annulled and last moved by MOVREC.CDPP
                ' or MOVREC.DEVBAN, taken here for members with no fechabaja or no matching
                ' entity.
                Registro = cablin.clFuncionesGenericas.LeeRegistroSQLMySQL(Cnn, "select count(recibos.codigorecibo) as numerorecibos, sum(Importe) as Pendiente from recibos left join entidades on entidades.codigoentidad=recibos.codigoentidad where entidades.fechabaja is null and recibos.FechaPago is null and recibos.FechaAnulacion is null and (recibos.idUltimoMovimientoEconomico= " & idMovimientoCargoDevoluciones & " or recibos.idUltimoMovimientoEconomico= " & idMovimientoRecibo & ")", True)
                Try
                    NumeroRecibos = 0
                    Importe = 0
                    NumeroRecibos = Registro.Item("NumeroRecibos")
                    Importe = Registro.Item("Pendiente")
                Catch
                End Try
                Mensaje = Mensaje & "Nº Recibos Devueltos de socios de Alta : " & FormatNumber(NumeroRecibos, 0, TriState.UseDefault, TriState.False, TriState.True)
                Mensaje = Mensaje & "     Importe: " & FormatNumber(Importe, 2, TriState.UseDefault, TriState.False, TriState.True) & vbCrLf

                ' The same returned-receipt filter, limited to members with a leaving date.
                Registro = cablin.clFuncionesGenericas.LeeRegistroSQLMySQL(Cnn, "select count(recibos.codigorecibo) as numerorecibos, sum(Importe) as Pendiente from recibos left join entidades on entidades.codigoentidad=recibos.codigoentidad where not entidades.fechabaja is null and recibos.FechaPago is null and recibos.FechaAnulacion is null and (recibos.idUltimoMovimientoEconomico= " & idMovimientoCargoDevoluciones & " or recibos.idUltimoMovimientoEconomico= " & idMovimientoRecibo & ")", True)
                Try
                    NumeroRecibos = 0
                    Importe = 0
                    NumeroRecibos = Registro.Item("NumeroRecibos")
                    Importe = Registro.Item("Pendiente")
                Catch
                End Try
                Mensaje = Mensaje & "Nº Recibos Devueltos de socios de Baja : " & FormatNumber(NumeroRecibos, 0, TriState.UseDefault, TriState.False, TriState.True)
                Mensaje = Mensaje & "     Importe: " & FormatNumber(Importe, 2, TriState.UseDefault, TriState.False, TriState.True) & vbCrLf

                ' As in InformeGlobal, the text goes through frmMensajes itself, and the
                ' connection remains open while the modal dialog is shown.
                Dim Mensajes As frmMensajes = New frmMensajes
                frmMensajes.sMensaje1 = Mensaje
                frmMensajes.Botones = MsgBoxStyle.OkOnly
                Mensajes.ShowDialog()
            End Using
        Catch ex As Exception
            ' The message and stack trace are joined with no separator between them.
            MsgBox(ex.Message + ex.StackTrace)
        End Try
    End Sub
End Class
