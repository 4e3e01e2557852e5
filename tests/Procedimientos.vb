''' <summary>The procedures the host calls: the two reports, the IBAN recalculation and AbrirSocios.</summary>
Public Class Procedimientos

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test here starts from a freshly reset
    ''' database.
    ''' </summary>
    Public Sub New()
        ReiniciaBaseDatos()
    End Sub

    <Fact>
    Public Sub InformeGlobal_MuestraSociosHectareasYRecibos()
        Dim d As New Dialogos
        d.Ejecuta(Sub() ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios.InformeGlobal(dcn))
        ' The report's text is read afterwards from frmMensajes.sMensaje1, where the procedure
        ' leaves it.
        Dim Informe = ProcesosClienteTaltatecSocios.frmMensajes.sMensaje1
        Assert.Matches("Nº Socios \(Dados de alta\)\.\.:\s+2\r?\n", Informe)
        Assert.Matches("Frutal\.+:\s+15[.,]00", Informe)
        Assert.Matches("RECIBOS DEVUELTOS DE BANCO\s+2\s+120[.,]00", Informe)
        Assert.Matches("RECIBOS ENVIADOS AL BANCO\s+1\s+48[.,]00", Informe)
    End Sub

    <Fact>
    Public Sub InformeDevueltosPendientes_SeparaSociosDeAltaYDeBaja()
        Dim d As New Dialogos
        d.Ejecuta(Sub() ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios.InformeDevueltosPendientes(dcn))
        Dim Informe = ProcesosClienteTaltatecSocios.frmMensajes.sMensaje1
        ' The two returned receipts split here into one of a member still registered and one of a
        ' member who left, 60.00 each. Together they make the 2 receipts and 120.00 shown by the
        ' global report.
        Assert.Matches("Devueltos de socios de Alta : 1\s+Importe: 60[.,]00", Informe)
        Assert.Matches("Devueltos de socios de Baja : 1\s+Importe: 60[.,]00", Informe)
        Assert.Matches("de socios de Alta : 1\s+Importe: 48[.,]00", Informe)
    End Sub

    <Fact>
    Public Sub RecalculaIBAN_ReescribeElPrefijoDesdeLaCuenta()
        ' Every prefix is first overwritten with XX00, so the expected values can only come from
        ' the recalculation working from each account.
        Ejecuta("update entidades set PrefijoIBAN='XX00'")
        ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios.RecalculaIBAN(dcn)
        Assert.Equal("ES91", Valor("select PrefijoIBAN from entidades where CodigoEntidad='E-000001'"))
        Assert.Equal("ES79", Valor("select PrefijoIBAN from entidades where CodigoEntidad='E-000002'"))
    End Sub

    <Fact>
    Public Sub AbrirSocios_MuestraSuMensaje()
        Dim d As New Dialogos
        d.Ejecuta(Sub() ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios.AbrirSocios())
        Assert.Contains(d.Vistos, Function(t) t.Contains("prueba 2"))
    End Sub

End Class
