Imports MySql.Data.MySqlClient
Imports tsl5.bbdd

Partial Public Class ProcesosClienteTaltatecSocios

    ''' <summary>
    ''' Los recibos devueltos marcados vuelven al cobro (MOVREC.PASCOB), de modo que el envío al banco
    ''' los vuelve a ofrecer.
    ''' </summary>
    Friend Shared Sub PasarAlCobroRecibos(ByVal bd As MySqlConnection, ByVal ds As DataSet, ByVal adRecibos As MySqlDataAdapter, ByVal Fecha As Date, ByVal idUsuario As Integer)
        AnadeMovimientoRecibos(bd, ds, "MOVREC.PASCOB", Fecha, idUsuario)
    End Sub

    ''' <summary>Los recibos de cobro directo marcados quedan pendientes de pago (MOVREC.CDPP).</summary>
    Friend Shared Sub MarcaComoPendientedePagoRecibos(ByVal bd As MySqlConnection, ByVal ds As DataSet, ByVal adRecibos As MySqlDataAdapter, ByVal Fecha As Date, ByVal idUsuario As Integer)
        AnadeMovimientoRecibos(bd, ds, "MOVREC.CDPP", Fecha, idUsuario)
    End Sub

    ''' <summary>Los recibos marcados quedan pagados en la fecha dada (MOVREC.PAG y FechaPago).</summary>
    Friend Shared Sub MarcaComoPagadosRecibos(ByVal bd As MySqlConnection, ByVal ds As DataSet, ByVal adRecibos As MySqlDataAdapter, ByVal Fecha As Date, ByVal idUsuario As Integer)
        AnadeMovimientoRecibos(bd, ds, "MOVREC.PAG", Fecha, idUsuario, True)
    End Sub

    ''' <summary>
    ''' Añade a cada recibo marcado (Marcar) el movimiento CodigoMovimiento con fecha valor Fecha; si el
    ''' movimiento es económico (ValorNumerico1 = 1) pasa a ser el último del recibo. Pagado pone además
    ''' la FechaPago.
    ''' </summary>
    Private Shared Sub AnadeMovimientoRecibos(ByVal bd As MySqlConnection, ByVal ds As DataSet, ByVal CodigoMovimiento As String, ByVal Fecha As Date, ByVal idUsuario As Integer, Optional ByVal Pagado As Boolean = False)
        Try
            Dim TMR As DataRow = ObtienePrimeraFilaMysql(bd, "SELECT * FROM enumeraciones WHERE Codigo=?", CodigoMovimiento)
            For Each drR As DataRow In ds.Tables("recibos").Select("Marcar=True")
                EjecutaComandoMysql(bd, "INSERT INTO movimientosrecibos (CodigoRecibo, idTipoMovimiento, Detalles, FechaMovimiento, FechaValor, idUsuario) VALUES (?, ?, ?, ?, ?, ?)", _
                                    {drR("CodigoRecibo"), TMR("idenumeracion"), TMR("Descripcion"), Now, Fecha, idUsuario})
                If TMR("ValorNumerico1") = 1 Then
                    EjecutaComandoMysql(bd, "UPDATE recibos SET idUltimoMovimientoEconomico=?, FechaUltimoMovimientoEconomico=? WHERE CodigoRecibo=?", _
                                        {TMR("idenumeracion"), Fecha, drR("CodigoRecibo")})
                End If
                If Pagado Then
                    EjecutaComandoMysql(bd, "UPDATE recibos SET FechaPago=? WHERE CodigoRecibo=?", {Fecha, drR("CodigoRecibo")})
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atención")
        End Try
    End Sub

End Class
