' Builds membership fee receipts for one billing period and adds them as rows to the caller's
' DataSet; it also holds small UI helpers for tab pages, toolbars and process exit. GeneraRecibos
' shows the wait display first, then reads the period's fee row, the period's existing receipts
' and the members to bill. For each member it sends control, by payment split code, to the annual,
' partial or per-farm generator. Those generators price the member from summed farm hectares
' (CalculaImporte) or from a fixed no-farm column, subtract what earlier non-cancelled receipts
' already charged, and pass each result to GeneraRecibo. GeneraRecibo appends the row to the
' "recibos" table.
Imports ITaltatecSociosNR.ITaltatecSocios
Imports System.Windows.Forms
Imports cablin.clFuncionesGenericas
Imports ProcesosServidorTaltatecSocios
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports System.Reflection

Partial Public Class ProcesosClienteTaltatecSocios
    ''' <summary>
    ''' Declared Shared, so there is one wait form, flag and thread for the whole process, not one
    ''' per form.
    ''' </summary>
    Friend Shared fEsperar As frmEspere
    Friend Shared Esperando As Boolean
    Friend Shared thEspera As Thread


    ''' <summary>
    ''' None of the parameters is used. The process ends at once with exit code 0, whatever forms
    ''' are still open.
    ''' </summary>
    Public Shared Sub Salir(FormularioPadre As Form, dcfg As tsl5.Datos.DatosConfiguracionCliente, dcn As tsl5.Datos.DatosConexionCliente, ByVal OtrosParametros As String)

        System.Environment.Exit(0)

    End Sub

    Public Shared Sub AbrirSocios()
        MsgBox("prueba 2")
    End Sub

    ''' <summary>
    ''' FormularioPadre is typed Object, so tcFormularios is resolved by late binding. Any form
    ''' passed in must expose that tab control, or the call fails at run time. Errors are rethrown
    ''' with the message, stack trace and original exception attached.
    ''' </summary>
    Friend Shared Sub AddTabPage(tp As TabPage, FormularioPadre As Object)
        Try
            With FormularioPadre.tcFormularios
                .TabPages.Add(tp)
                .SelectedTab = tp
            End With
            FormularioPadre.tcFormularios.Visible = True
        Catch ex As Exception
            Throw New Exception(ex.Message & vbCrLf & ex.StackTrace & ". En AddTabPage", ex)
        End Try
    End Sub


    ''' <summary>
    ''' Unlike the other members, this is an instance function. Assembly.GetType needs a
    ''' namespace-qualified name. The search goes entry assembly, then executing assembly, then
    ''' every loaded assembly, ignoring case, and the first match wins.
    ''' </summary>
    Function FindType(name As String) As Type
        Dim t As Type = Assembly.GetEntryAssembly().GetType(name, throwOnError:=False, ignoreCase:=True)
        If t IsNot Nothing Then Return t

        t = Assembly.GetExecutingAssembly().GetType(name, throwOnError:=False, ignoreCase:=True)
        If t IsNot Nothing Then Return t

        For Each A As System.Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
            t = A.GetType(name, throwOnError:=False, ignoreCase:=True)
            If t IsNot Nothing Then Return t
        Next

        Throw New Exception("Clase no encontrada")
    End Function


    ''' <summary>
    ''' Sizes the toolbar to its visible buttons plus 10 pixels and makes the parent just as wide.
    ''' For example, 4 visible buttons 23 pixels wide give 102. Errors, such as a toolbar with no
    ''' parent, are shown in a message box and never reach the caller.
    ''' </summary>
    Public Shared Sub RedibujaBarraGenerica(BarraHerramientas As ToolBar)
        Dim cont As Integer
        Try

            For Each boton As ToolBarButton In BarraHerramientas.Buttons
                If boton.Visible Then cont += 1
            Next


            BarraHerramientas.Width = (BarraHerramientas.ButtonSize.Width * cont) + 10
            BarraHerramientas.Parent.Width = BarraHerramientas.Width

        Catch ex As Exception

            MsgBox(ex.Message & ". En Redibujabarragenerica" & vbCrLf & ex.StackTrace)
        End Try


    End Sub


    ''' <summary>
    ''' Any failure stops the wait display and shows a message box without rethrowing, so the caller
    ''' cannot tell success from failure. Rows added for earlier members before the failure stay in
    ''' ds.
    ''' </summary>
    Friend Shared Sub GeneraRecibos(Finicio As Form, bdasajasocios As MySqlConnection, ds As DataSet, Periodo As Integer, FechaEfecto As Date, CodigoEntidad As String, idUsuario As Integer)
        Dim rCuota As DataRow
        Dim rsocio As DataRow
        Dim drRecibosAnt() As DataRow
        Try
            Esperar(Finicio, "Generando Recibos. Por favor espere.")
            ' The fee row for the period carries the rates, the minimum, the no-farm amounts and
            ' FechaFinPeriodo, which every generator below reads.
            rCuota = Lee_Registro(bdasajasocios, "cuotas", "Periodo='" & Periodo.ToString & "'")
            'Recibos ya emitidos para el periodo
            Dim dtAnteriores As DataTable = LeeRegistrosMYSQL(bdasajasocios, "recibos", "Periodo=" & Periodo.ToString)

            ' These two enumeration ids are needed only to exclude those member types from the
            ' bulk run.
            Dim drNoSocio As DataRow = Lee_Registro(bdasajasocios, "enumeraciones", "Codigo='TIPSOC.NOSOCIO'")
            Dim drSectorial As DataRow = Lee_Registro(bdasajasocios, "enumeraciones", "Codigo='TIPSOC.SECTORIAL'")
            Dim dt As DataTable

            ' An empty code means a bulk run: every member except sectorial and non-members who
            ' joined before the period end and has no withdrawal date. A given code bills just
            ' that entity, with none of these filters.
            If CodigoEntidad = "" Then
                dt = LeeRegistrosMYSQL(bdasajasocios, "entidades", "idTipoSocio<>" & drSectorial("idenumeracion").ToString & " and idTipoSocio<>" & drNoSocio("idenumeracion").ToString & " and FechaAlta<'" & FechaHoraMySQL(rCuota("FechaFinPeriodo")) & "' and FechaBaja is null")
            Else
                dt = LeeRegistrosMYSQL(bdasajasocios, "entidades", "CodigoEntidad='" & MySqlHelper.EscapeString(CodigoEntidad) & "'")
            End If

            For Each rsocio In dt.Rows

                ' Cancelled receipts are filtered out here, so only receipts still in force count
                ' as already charged.
                drRecibosAnt = dtAnteriores.Select("CodigoEntidad='" & rsocio("CodigoEntidad") & "' and FechaAnulacion is Null")
                Dim Tipo As String = Lee_Registro(bdasajasocios, "enumeraciones", "idenumeracion=" & rsocio("idFraccionamientoPago").ToString)("Codigo")

                ' Unknown split codes throw, which ends the whole run at this member. The number
                ' passed to GeneraRecibosParciales is the months covered by each receipt.
                Select Case Tipo
                    Case "TIPFRA.ANUAL"
                        GeneraReciboAnual(bdasajasocios, ds, FechaEfecto, rsocio, drRecibosAnt, rCuota, idUsuario)

                    Case "TIPFRA.SEMESTRAL"
                        GeneraRecibosParciales(bdasajasocios, ds, FechaEfecto, 6, rsocio, drRecibosAnt, rCuota, idUsuario)

                    Case "TIPFRA.TRIMESTRAL"
                        GeneraRecibosParciales(bdasajasocios, ds, FechaEfecto, 3, rsocio, drRecibosAnt, rCuota, idUsuario)

                    Case "TIPFRA.MENSUAL"
                        GeneraRecibosParciales(bdasajasocios, ds, FechaEfecto, 1, rsocio, drRecibosAnt, rCuota, idUsuario)
                    Case "TIPFRA.FINCAS"
                        GeneraRecibosPorFinca(bdasajasocios, ds, FechaEfecto, rsocio, drRecibosAnt, rCuota, idUsuario)

                    Case Else
                        Throw New Exception("Tipo de fraccionamiento de pago desconocido")
                End Select
            Next

            DetenerEspera(Finicio)
        Catch ex As Exception
            DetenerEspera(Finicio)
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error en GeneraRecibos")

        End Try
    End Sub

    ''' <summary>
    ''' idFinca 0 prices the whole entity over all its farms. A nonzero idFinca prices only that
    ''' farm and tags the receipt with it.
    ''' </summary>
    Private Shared Sub GeneraReciboAnual(bd As MySqlConnection, ByRef ds As DataSet, FechaEfecto As Date, drSocio As DataRow, drRecibosAnt() As DataRow, drCuota As DataRow, idUsuario As Integer, Optional idFinca As Integer = 0)
        Dim Fecha_Alta As Date
        Dim Importe As Double
        Try


            Dim Concepto As String = ""
            Dim Conceptoabreviado As String
            Dim ImpRecPrev As Double = 0
            Dim dtFincas As DataTable
            If idFinca = 0 Then
                dtFincas = LeeRegistrosMYSQL(bd, "fincas", "CodigoEntidad='" & drSocio("CodigoEntidad") & "'")
            Else
                dtFincas = LeeRegistrosMYSQL(bd, "fincas", "idfinca=" & idFinca.ToString)
            End If

            ' Total already charged by the earlier receipts passed in. Only the shortfall is
            ' billed later.
            For Each dr As DataRow In drRecibosAnt
                ImpRecPrev += dr("Importe")


            Next

            ' With no farms the amount comes from a column named "SinFincas" plus the text after
            ' the dot in the member type code. For example, a code "TIPSOC.ABC" reads column
            ' "SinFincasABC". If that column is missing or the code has no dot, "SinFincasOtros"
            ' is used.
            If dtFincas.Rows.Count > 0 Then
                Importe = CalculaImporte(dtFincas, drCuota, Concepto)
                ' The long concept is the fee concept followed by the hectare breakdown; the
                ' abbreviated one set below omits the breakdown.
                Concepto = drCuota("Concepto") & " " & Concepto
            Else
                Dim drTipoSocio As DataRow = Lee_Registro(bd, "enumeraciones", "idenumeracion=" & drSocio("idTipoSocio"))
                Concepto = drCuota("Concepto")
                Try
                    Importe = drCuota("SinFincas" & drTipoSocio("Codigo").ToString.Split(".")(1))
                Catch ex As Exception
                    Importe = drCuota("SinFincasOtros")
                End Try
            End If
            Conceptoabreviado = drCuota("Concepto")
            If idFinca <> 0 Then
                Concepto = Concepto & " Finca: " & dtFincas.Rows(0).Item("NombreFinca")
                Conceptoabreviado &= " Finca: " & dtFincas.Rows(0).Item("NombreFinca")
            End If


            Fecha_Alta = drSocio("FechaAlta")

            ' A receipt is issued only when the new amount exceeds what was charged. For example,
            ' 300 due with 200 charged gives a 100 receipt flagged as a warning and labelled as a
            ' difference. With nothing charged it is a plain receipt for months 1 to 12.
            If ImpRecPrev < Importe Then
                If ImpRecPrev > 0 Then
                    Concepto = "DIFERENCIA POR AUMENTO DE Has. " & Concepto
                    Conceptoabreviado = "DIFERENCIA POR AUMENTO DE Has. " & Conceptoabreviado

                End If
                GeneraRecibo(bd, ds, drSocio, Concepto, Conceptoabreviado, FechaEfecto, drCuota("Periodo"), 1, 12, Importe - ImpRecPrev, ImpRecPrev > 0, idFinca, idUsuario)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' MesesCuota is the number of months each receipt covers: 1, 3 or 6 from GeneraRecibos.
    ''' </summary>
    Private Shared Sub GeneraRecibosParciales(bd As MySqlConnection, ByRef ds As DataSet, FechaEfecto As Date, MesesCuota As Integer, drSocio As DataRow, drRecibosAnt() As DataRow, drCuota As DataRow, idUsuario As Integer)
        Dim Concepto As String = ""
        Dim mesfinal As Integer
        Dim Fecha_Alta As Date
        Dim ImporteCuota As Double
        Dim Importe As Double
        Dim ImportePrevio As Double
        Dim Proporcional As Double
        Dim ConceptoAbreviado As String
        Dim ConceptoRecibo As String
        Dim ConceptoAbreviadoRecibo As String
        Dim Aux As Integer
        Dim NumeroPeriodo As Integer
        Dim ImpRecPrev As Double = 0
        Dim dtFincas As DataTable = LeeRegistrosMYSQL(bd, "fincas", "CodigoEntidad='" & drSocio("CodigoEntidad") & "'")

        'Acumulamos los importes de las recibos ya emitidos
        For Each dr As DataRow In drRecibosAnt
            ' mesfinal ends as the last month already billed, or 0 when nothing was billed.
            If mesfinal < dr("MesFinal") Then mesfinal = dr("MesFinal")
            ImpRecPrev += dr("Importe")
        Next

        Fecha_Alta = drSocio("FechaAlta")

        If dtFincas.Rows.Count > 0 Then
            ImporteCuota = CalculaImporte(dtFincas, drCuota, Concepto)
            ConceptoAbreviado = drCuota("Concepto")
        Else
            Dim drTipoSocio As DataRow = Lee_Registro(bd, "enumeraciones", "idenumeracion=" & drSocio("idTipoSocio"))
            Concepto = ""
            ConceptoAbreviado = drCuota("Concepto")
            Try
                ImporteCuota = drCuota("SinFincas" & drTipoSocio("Codigo").ToString.Split(".")(1))
            Catch ex As Exception
                ImporteCuota = drCuota("SinFincasOtros")
            End Try
        End If
        ' The regular share for one receipt, for example 240 a year paid quarterly gives 60. A
        ' receipt that differs from it by more than 1 is flagged as a warning.
        ImportePrevio = ImporteCuota / 12 * MesesCuota
        Dim tipoPago As String = ""
        ' The case is the months per receipt minus one, so 1, 2, 3, 4 and 6 months get a label.
        ' Any other value leaves the label empty.
        Select Case MesesCuota - 1
            Case 0

                tipoPago = "Mes"
            Case 1

                tipoPago = "Bimestre"
            Case 2

                tipoPago = "Trimestre"
            Case 3

                tipoPago = "Cuatrimestre"
            Case 5

                tipoPago = "Semestre"

        End Select

        ' Aux walks the first month of each receipt, for example 1, 4, 7 and 10 when quarterly.
        For Aux = 1 To 12 Step MesesCuota
            ' Bills only periods starting after the last billed month and no later than the
            ' effective month. For example, quarterly in May with nothing billed bills the
            ' receipts starting in months 1 and 4.
            If Aux > mesfinal And FechaEfecto.Month >= Aux Then
                ' Worked case for a member who joined this year: May, quarterly, 240 a year,
                ' nothing billed. That gives Max(13-5, 5-1+3-1-0) = Max(8, 6) = 8, so each receipt
                ' is 240/8*3 = 90. The inputs do not change inside the loop, so every receipt in
                ' one run gets the same amount.
                If Year(Fecha_Alta) = FechaEfecto.Year Then 'Los vamos cobrando prorrateados según su alta
                    ' Already-billed money is subtracted once and the rest is spread evenly. For
                    ' members who joined this year the spread runs from the effective month to
                    ' December (13 - month), or over the months this run bills when those are more;
                    ' otherwise it runs over the months after the last billed month.
                    Proporcional = (ImporteCuota - ImpRecPrev) / Math.Max(13 - FechaEfecto.Month, FechaEfecto.Month - (FechaEfecto.Month - 1) Mod MesesCuota + MesesCuota - 1 - mesfinal)
                Else 'Pagan el año del tirón
                    ' Spreads the rest over the months after mesfinal. For example, 240 with 60
                    ' billed through month 3 gives 180/9 = 20 a month. mesfinal 12 never reaches
                    ' here, because no Aux is above 12.
                    Proporcional = (ImporteCuota - ImpRecPrev) / (12 - mesfinal)
                End If
                Importe = Math.Round(Proporcional * MesesCuota, 2)
                ' Ordinal of the period within the year. For example, quarterly with Aux 7 gives
                ' (6+3)\3 = 3, so the label reads "3º Trimestre".
                NumeroPeriodo = (Aux - 1 + MesesCuota) \ MesesCuota

                ConceptoRecibo = ConceptoAbreviado & " " & NumeroPeriodo.ToString & "º " & tipoPago & " " & Concepto
                ConceptoAbreviadoRecibo = ConceptoAbreviado & " " & NumeroPeriodo.ToString & "º " & tipoPago
                GeneraRecibo(bd, ds, drSocio, ConceptoRecibo, ConceptoAbreviadoRecibo, FechaEfecto, drCuota("Periodo"), Aux, Aux + MesesCuota - 1, Importe, Math.Abs(ImportePrevio - Importe) > 1, 0, idUsuario)

            End If
        Next
    End Sub

    ''' <summary>
    ''' The hectare columns are summed across all rows passed in. Each nonzero total adds a "n Has
    ''' kind, " piece to Concepto, and the trailing comma and space are then cut off. Callers pass
    ''' an empty Concepto.
    ''' </summary>
    Private Shared Function CalculaImporte(dtFincas As DataTable, drCuota As DataRow, ByRef Concepto As String) As Double
        Dim HasExtensivoRegadio = Double.Parse(dtFincas.Compute("sum(HasExtensivoRegadio)", ""))
        If HasExtensivoRegadio > 0 Then
            Concepto = HasExtensivoRegadio.ToString & " Has Extensivo Regadio, "
        End If
        Dim HasFrutal = Double.Parse(dtFincas.Compute("sum(HasFrutal)", ""))
        If HasFrutal > 0 Then
            Concepto = Concepto & HasFrutal.ToString & " Has Frutal, "

        End If
        Dim HasOlivarRegadio = Double.Parse(dtFincas.Compute("sum(HasOlivarRegadio)", ""))
        If HasOlivarRegadio > 0 Then
            Concepto = Concepto & HasOlivarRegadio.ToString & " Has Olivar Regadio, "
        End If
        Dim HasExtensivoSecano = Double.Parse(dtFincas.Compute("sum(HasExtensivoSecano)", ""))
        If HasExtensivoSecano > 0 Then
            Concepto = Concepto & HasExtensivoSecano.ToString & " Has Extensivo Secano, "
        End If
        Dim HasOlivarSecano = Double.Parse(dtFincas.Compute("sum(HasOlivarSecano)", ""))
        If HasOlivarSecano > 0 Then
            Concepto = Concepto & HasOlivarSecano.ToString & " Has Olivar Secano, "

        End If
        Dim HasDehesa = Double.Parse(dtFincas.Compute("sum(HasDehesa)", ""))
        If HasDehesa > 0 Then
            Concepto = Concepto & HasDehesa.ToString & " Has Dehesa, "
        End If

        If Concepto.Length >= 2 Then Concepto = Concepto.Substring(0, Concepto.Length - 2)

        Dim impExtensivoRegadio = HasExtensivoRegadio * drCuota("ExtensivoRegadio")
        Dim impFrutal = HasFrutal * drCuota("Frutal")
        Dim impOlivarRegadio = HasOlivarRegadio * drCuota("OlivarRegadio")
        Dim impExtensivoSecano = HasExtensivoSecano * drCuota("ExtensivoSecano")
        Dim impOlivarSecano = HasOlivarSecano * drCuota("OlivarSecano")
        Dim impDehesa = HasDehesa * drCuota("Dehesa")


        ' Each total is multiplied by its rate, and the result is never below the period minimum.
        ' For example, 10 Has Frutal at 12 gives 120, and a minimum of 150 makes it 150.
        Return Math.Round(Math.Max(impExtensivoRegadio + impFrutal + impOlivarRegadio + impExtensivoSecano + impOlivarSecano + impDehesa, drCuota("minimo")), 2)

    End Function

    ''' <summary>
    ''' Only fills a new row in the DataSet's receipts table. The payment method description is
    ''' copied from its enumeration row.
    ''' </summary>
    Private Shared Sub GeneraRecibo(bd As MySqlConnection, ByRef ds As DataSet, drSocio As DataRow, Concepto As String, ConceptoAbreviado As String, FechaEfecto As Date, Periodo As Integer, MesInicial As Integer, MesFinal As Integer, Importe As Double, Advertencia As Boolean, idFinca As Integer, idUsuario As Integer)
        Try
            Dim drFormaPago As DataRow = Lee_Registro(bd, "enumeraciones", "idenumeracion=" & drSocio("idformapago"))
            Dim dr As DataRow = ds.Tables("recibos").NewRow
            dr("CodigoEntidad") = drSocio("CodigoEntidad")
            dr("DocumentoIdentidad") = drSocio("DocumentoIdentidad")
            dr("RazonSocial") = drSocio("RazonSocial")
            dr("ConceptoAbreviado") = ConceptoAbreviado
            dr("FechaEmision") = FechaEfecto
            dr("Periodo") = Periodo
            dr("Concepto") = Concepto
            dr("Importe") = Math.Round(Importe, 2)
            dr("idFormaPago") = drSocio("idFormaPago")
            dr("MesInicial") = MesInicial
            dr("MesFinal") = MesFinal
            dr("Advertencia") = Advertencia
            dr("Generar") = True
            dr("FormaPago") = drFormaPago("Descripcion")
            dr("NumeroSocio") = drSocio("NumeroSocio")
            dr("FechaAlta") = drSocio("FechaAlta")

            ' For whole-entity receipts idFinca is left at the column default, which is how
            ' GeneraRecibosPorFinca later tells the receipts apart per farm.
            If idFinca > 0 Then dr("idFinca") = idFinca

            ' DataTableCollection name lookup ignores case when only one table matches, so
            ' "Recibos" reaches the same table as "recibos" above.
            ds.Tables("Recibos").Rows.Add(dr)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Each farm is billed on its own, as a yearly receipt against only the receipts already tagged
    ''' with that farm.
    ''' </summary>
    Private Shared Sub GeneraRecibosPorFinca(bd As MySqlConnection, ds As DataSet, FechaEfecto As Date, drSocio As DataRow, drRecibosAnt() As DataRow, drCuota As DataRow, idUsuario As Integer)
        'calcula para cada finca
        Dim dtFincas As DataTable = LeeRegistrosMYSQL(bd, "fincas", "CodigoEntidad='" & drSocio("CodigoEntidad") & "'")
        Dim drsAnt() As DataRow
        For Each fila In dtFincas.Rows
            ' CopyToDataTable throws on an empty sequence, so an empty array is passed on
            ' unchanged instead.
            If drRecibosAnt.Count > 0 Then
                Dim dt As DataTable = drRecibosAnt.CopyToDataTable
                drsAnt = dt.Select("idFinca=" & fila("idFinca").ToString)
            Else

                drsAnt = (drRecibosAnt)
            End If


            GeneraReciboAnual(bd, ds, FechaEfecto, drSocio, drsAnt, drCuota, idUsuario, fila("idFinca"))

        Next
    End Sub


End Class
