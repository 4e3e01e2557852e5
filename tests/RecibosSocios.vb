Imports ProcesosClienteTaltatecSocios

''' <summary>Receipt generation, from the host's menu for all members and from a member's card for one; held out of
''' the test build until frmSocios (which frmGeneracionRecibosOrdinarios names) is in the plug-in's build.</summary>
Public Class RecibosSocios
    Implements IDisposable

    Private ReadOnly a As New Anfitrion
    Private ReadOnly d As New Dialogos

    Public Sub New()
        CargaDatosRecibos()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        a.Dispose()
    End Sub

    <Fact>
    Public Sub GeneracionRecibos_GeneraNumeraYGuardaLosMarcados()
        Dim f = a.Abre(Of frmGeneracionRecibosOrdinarios)()
        f.FechaEfecto.Value = #5/10/2026#
        ' F5 proposes the receipts for 10 May, the same five that
        ' GeneraRecibos_FraccionaPorPlazosFincasYDiferencias expects.
        d.Ejecuta(Sub() a.Pulsa(Keys.F5))
        Assert.Equal(5, Filas(f.TDRejilla).Count)
        ' Unticking the HUERTA BAJA row leaves 4 of the 5 ticked, so 4 receipts are generated and
        ' none has that concept.
        Marca(a, f.TDRejilla, "Concepto", "Finca: HUERTA BAJA", "Generar")
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Contains(d.Vistos, Function(t) t.Contains("Se han generado 4 recibos."))
        ' Numbering continues after the data's last receipt, CU26-000006, giving 7 to 10.
        Assert.Equal("CU26-000007,CU26-000008,CU26-000009,CU26-000010", Valor("select group_concat(CodigoRecibo order by CodigoRecibo) from recibos where CodigoRecibo>'CU26-000006'"))
        Assert.Equal(0L, Valor("select count(*) from recibos where Concepto like '%HUERTA BAJA'"))
        ' The CORTIJO ALTO receipt's first movement records its initial payment form as direct
        ' payment.
        Assert.Equal("MOVREC.GR|2026-05-10|FORMA PAGO INICIAL: COBRO DIRECTO", Recibos.UltimoMovimiento(Valor("select CodigoRecibo from recibos where Concepto like '%CORTIJO ALTO'")))
        ' The period's counter ends at the last number used, 10.
        Assert.Equal(10, Valor("select ContadorRecibos from cuotas where Periodo=2026"))
    End Sub

    <Fact>
    Public Sub GeneracionDesdeLaFichaDelSocio_SoloEseSocioYVuelveASuFicha()
        Dim s As frmSocios = Nothing
        d.Ejecuta(Sub() s = a.Abre(Of frmSocios)())
        d.Ejecuta(Sub() a.Escribe("CodigoEntidad", "E-000001"))
        d.Ejecuta(Sub() a.PulsaBoton("tlbGeneraRecibo"))
        ' The generation screen is opened by the card's button, so it is taken from the MDI
        ' children; Single fails if none, or more than one, is open.
        Dim f = a.MdiChildren.OfType(Of frmGeneracionRecibosOrdinarios).Single
        ' Only the card's member is proposed, with its 12.00 difference receipt.
        Assert.Equal({"E-000001|12.00"}, Filas(f.TDRejilla).Select(Function(r) r("CodigoEntidad") & "|" & CDec(r("Importe")).ToString("0.00")))
        a.Formulario = f
        d.Ejecuta(Sub() a.PulsaBoton("tlbAlmacenar"))
        Assert.True(f.IsDisposed)
        Assert.Equal("E-000001", Valor("select CodigoEntidad from recibos where CodigoRecibo='CU26-000007'"))
        ' After saving, the card is still loaded, and its pending receipts grid shows the new
        ' CU26-000007.
        Assert.Equal("EXISTE", s.clCab.Estado)
        Assert.Contains("CU26-000007", Filas(s.tsrejRecibosPendientes).Select(Function(r) r("CodigoRecibo").ToString))
    End Sub

End Class
