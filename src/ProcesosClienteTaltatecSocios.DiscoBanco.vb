' Builds bank direct-debit files and receipt records for a members database. GeneraDiscoBanco
' turns the receipts flagged Enviar in the shared DataSet into a SEPA file model with a single
' creditor. It writes the file through GeneraFichero and then saves the receipt and movement
' changes through the adapters. GuardaRecibos numbers newly added receipts from the period's
' counter, logs a generation movement for each one and writes the counter back. GuardaFicheroenBD
' stores any file through the entity model, and ReciboaOdt fills an ODT template with one receipt
' and opens it.
Imports cyvezo.clFuncionesGenericas
Imports MySql.Data.MySqlClient
Imports BBDDTaltatecSocios
Imports ProcesosServidorTaltatecSocios
Imports norbeno
Imports norbeno.Utilidades

Partial Public Class ProcesosClienteTaltatecSocios

    ''' <summary>
    ''' Every error, including a missing configuration or entity row, is caught at the end and shown
    ''' in a message box rather than passed to the caller.
    ''' </summary>
    Friend Shared Sub GeneraDiscoBanco(ByVal bdasajasocios As MySqlConnection, ByVal ds As DataSet, ByVal adRecibos As MySqlDataAdapter, ByVal Presentador As String, ByVal FechaCargo As Date, ByVal idUsuario As Integer)

        Try


            ' An empty selection raises an exception that the outer Catch turns into a warning, so
            ' nothing is built or saved.
            If ds.Tables("recibos").Select("Enviar=True").Length = 0 Then Throw New Exception("No ha seleccionado ningún recibo")

            Dim DF As New norbeno.Bancos.SEPA.DatosFichero
            Dim DP As New norbeno.Bancos.SEPA.DatosPresentador
            Dim DA As New norbeno.Bancos.SEPA.DatosAcreedor
            ' The presenter row supplies the creditor name (ValorAlfabetico3), tax id
            ' (ValorAlfabetico1), IBAN (ValorAlfabetico2) and a tagged address
            ' (ValorAlfabeticoLargo). If no row matches, the first Item access below fails.
            Dim CREC As DataRow = cyvezo.clFuncionesGenericas.LeeRegistroMySQL(bdasajasocios, "enumeraciones", "grupo='PRESREC' and descripcion='" & MySqlHelper.EscapeString(If(Presentador, "")) & "'")
            Dim dr As DataRow
            ' TMR is the movement type stamped on every movement row, and its ValorNumerico1
            ' decides whether receipts get their last-movement fields updated.
            Dim TMR As DataRow = Lee_Registro(bdasajasocios, "enumeraciones", "codigo='MOVREC.EC'")
            Dim TIPOTITULAR As DataRow = Lee_Registro(bdasajasocios, "enumeraciones", "codigo='FORPAG.DOMICILIACION'")
            Dim STAR As DataRow

            ' Only the schema is loaded, so the table starts empty and the command builder's
            ' insert command saves just the rows added here.
            Dim ADMR As New MySqlDataAdapter("select * from movimientosrecibos", bdasajasocios)
            TSFillSchema(ADMR, ds, SchemaType.Mapped, "movimientosrecibos", 20000)
            Dim CBMR As New MySqlCommandBuilder(ADMR)


            DP.Nombre = CREC.Item("ValorAlfabetico3")
            DP.NIF = CREC.Item("ValorAlfabetico1")
            DP.Sufijo = "001"
            ' ValorAlfabetico2 is cut by position as a Spanish IBAN: 0-3 country and check, 4-7
            ' bank, 8-11 branch, 12-13 control digits, 14-23 account. For example,
            ' "ES0011112222334444444444" gives bank 1111, branch 2222, DC 33. A value shorter than
            ' 24 characters makes Substring throw.
            DP.EntidadReceptora = CREC.Item("ValorAlfabetico2").ToString.Substring(4, 4)
            DP.Oficina = CREC.Item("ValorAlfabetico2").ToString.Substring(8, 4)

            DA.Nombre = CREC.Item("ValorAlfabetico3")
            DA.NIF = CREC.Item("ValorAlfabetico1")
            DA.Sufijo = "001"
            DA.CuentaAbono.PrefijoIBAN = CREC.Item("ValorAlfabetico2").ToString.Substring(0, 4)
            DA.CuentaAbono.Entidad = CREC.Item("ValorAlfabetico2").ToString.Substring(4, 4)
            DA.CuentaAbono.Oficina = CREC.Item("ValorAlfabetico2").ToString.Substring(8, 4)
            DA.CuentaAbono.DC = CREC.Item("ValorAlfabetico2").ToString.Substring(12, 2)
            DA.CuentaAbono.NumeroCuenta = CREC.Item("ValorAlfabetico2").ToString.Substring(14, 10)
            DA.CodigoPais = "ES"

            ' The postal code, street, town and province are pulled from the long text field by
            ' the tags CPO, DIR, MUN and PRO.
            DA.CodigoPostal = Ttag(CREC.Item("ValorAlfabeticoLargo").ToString, "CPO")
            DA.Direccion = Ttag(CREC.Item("ValorAlfabeticoLargo").ToString, "DIR")
            DA.Municipio = Ttag(CREC.Item("ValorAlfabeticoLargo").ToString, "MUN")
            DA.Provincia = Ttag(CREC.Item("ValorAlfabeticoLargo").ToString, "PRO")


            DA.FechaCobro = FechaCargo


            DA.Libre1 = ""
            DA.Libre2 = ""

            ' Each selected receipt adds one DatosRecibo under the single creditor DA and one new
            ' movement row.
            For Each drR As DataRow In ds.Tables("recibos").Select("Enviar=True")

                Dim DR2 As DataRow
                Dim DIF As String = ""


                ' The debtor entity is assumed to exist, because DR2 is used without a check. A
                ' missing bank row only leaves the BIC as an empty string.
                DR2 = Lee_Registro(bdasajasocios, "entidades", "CodigoEntidad='" & drR.Item("CodigoEntidad") & "'")

                dr = Lee_Registro(bdasajasocios, "bancos", "Codigo='" & DR2.Item("CodigoBanco") & "'")

                If Not dr Is Nothing Then
                    If Not dr.Item("BIC") Is Nothing Then
                        DIF = dr.Item("BIC").ToString
                    End If
                End If


                Dim DRE As New norbeno.Bancos.SEPA.DatosRecibo

                ' Dashes are stripped from references, so "A24-000057" becomes "A24000057". The
                ' mandate reference is the entity code, handled the same way.
                DRE.CodigoReferencia = drR.Item("CodigoRecibo").ToString.Replace("-", "")
                DRE.CodigoReferenciaMandato = drR.Item("CodigoEntidad").Replace("-", "")


                DRE.Concepto = drR.Item("ConceptoAbreviado")
                DRE.Importe = drR.Item("Importe")

                DRE.CuentaAdeudo.PrefijoIBAN = DR2.Item("PrefijoIBAN")
                DRE.CuentaAdeudo.Entidad = DR2.Item("CodigoBanco")
                DRE.CuentaAdeudo.Oficina = DR2.Item("CodigoOficinaBanco")
                DRE.CuentaAdeudo.DC = DR2.Item("DigitoControlCuenta")
                DRE.CuentaAdeudo.NumeroCuenta = DR2.Item("CuentaBancaria")

                DRE.NombreTitularDomiciliacion = DR2.Item("TitularCuentaBancaria").ToString

                DRE.CategoriaProposito = Bancos.CategoriaPropositoEnum.CCBC
                DRE.CodigoPaisDeudor = "ES"

                DRE.DireccionDeudor1 = ""
                DRE.DireccionDeudor2 = ""
                DRE.DireccionDeudor3 = ""


                ' A missing mandate date is replaced in the entity row by a fixed default before
                ' it is copied to the debit.
                If IsDBNull(DR2.Item("FechaMandato")) Then DR2("FechaMandato") = New Date(2009, 10, 31)
                DRE.FechaMandato = DR2.Item("FechaMandato")

                ' The identification type is taken from the entity's document. It is "1" when the
                ' document is non-empty and starts with a character other than a digit or X, Y, Z,
                ' M, L or K in either case, so "B12345678" gives "1". Any other value, such as
                ' "12345678Z" or an empty string, gives "2".
                If DR2.Item("DocumentoIdentidad").ToString <> "" AndAlso Not "1234567890XxYyZzMmLlKk".Contains(DR2.Item("DocumentoIdentidad").ToString.Substring(0, 1)) Then
                    DRE.TipoIdentificacionDeudor = "1"
                Else
                    DRE.TipoIdentificacionDeudor = "2"

                End If

                ' The identification value comes from the receipt row, while the type above was
                ' decided from the entity row.
                DRE.IdentificacionDeudor = drR.Item("DocumentoIdentidad").ToString
                DRE.IdentificacionDeudorEmisorCodigo = ""
                DRE.IdentificacionTitularDomiciliacion = ""
                DRE.IdentificacionTitularDomiciliacionEmisorCodigo = ""
                DRE.IdentificacionUltimoAcreedor = ""
                DRE.IdentificacionUltimoAcreedorEmisorCodigo = ""

                DRE.CuentaAdeudo.BIC = DIF
                DRE.Libre = ""
                DRE.Libre2 = ""
                ' Math.Min caps the cut at the name's length, so names shorter than 40 characters
                ' are kept whole instead of making Substring throw.
                DRE.NombreDeudor = DR2.Item("RazonSocial").ToString.Substring(0, Math.Min(DR2.Item("RazonSocial").ToString.Length, 40))
                DRE.NombreTitularDomiciliacion = DR2.Item("TitularCuentaBancaria")
                DRE.NombreUltimoAcreedor = ""
                DRE.PropositoAdeudo = "MSVC"
                ' Every debit is sent as recurrent (RCUR) with purpose MSVC and category CCBC,
                ' whatever the receipt.
                DRE.TipoAdeudo = Bancos.TiposAdeudosEnum.RCUR
                DRE.TipoIdentificacionUltimoAcreedor = ""
                DRE.TITitularDomiciliacion = ""
                DA.DatosRecibo.Add(DRE)



                ' The movement records the debtor account in Detalles as its five parts joined by
                ' dashes.
                STAR = ds.Tables("movimientosrecibos").NewRow

                STAR.Item("CodigoRecibo") = drR.Item("CodigoRecibo")
                STAR.Item("idTipoMovimiento") = TMR.Item("idenumeracion")
                STAR.Item("Detalles") = "IBAN CLIENTE: " & DR2.Item("PrefijoIBAN") & "-" & DR2.Item("CodigoBanco") & "-" & DR2.Item("CodigoOficinaBanco") & "-" & DR2.Item("DigitoControlCuenta") & "-" & DR2.Item("CuentaBancaria")
                STAR.Item("FechaMovimiento") = Now
                STAR.Item("FechaValor") = Now
                STAR.Item("idUsuario") = idUsuario
                ds.Tables("movimientosrecibos").Rows.Add(STAR)

                ' The receipt's last-movement id and date change only when the movement type has
                ' ValorNumerico1 equal to 1.
                If TMR.Item("ValorNumerico1") = 1 Then

                    drR.Item("idUltimoMovimientoEconomico") = TMR.Item("idenumeracion")
                    drR.Item("FechaUltimoMovimientoEconomico") = Now

                End If

            Next


            DF.Presentador = DP
            DF.FechaCargo = FechaCargo
            DF.FechaSoporte = Now
            ' The file reference and the suggested file name both come from FechaSEPA of the
            ' current time, with "RS" added in front of the reference.
            DF.ReferenciaIdentificativa = "RS" & norbeno.Bancos.SEPA.Utilidades.FechaSEPA(Now)

            DF.Acreedores.Add(DA)

            Dim SFD As New SaveFileDialog
            SFD.FileName = norbeno.Bancos.SEPA.Utilidades.FechaSEPA(DF.FechaSoporte) & ".xml"

            ' The database is written only if the user confirms the dialog. On cancel, the added
            ' movement rows and edited receipts stay pending in the DataSet.
            If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' The file is generated and stored before any adapter update, so if generation
                ' fails the receipts and movements are not saved.
                GeneraFichero(bdasajasocios, DF, SFD.FileName, "Generación disco banco fecha efecto: " & cyvezo.clFuncionesGenericas.FechaEnCastellano(FechaCargo, 0))
                Dim CB As New MySqlCommandBuilder(adRecibos)
                adRecibos.Update(ds, "Recibos")
                ADMR.Update(ds, "movimientosrecibos")

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atención")
        End Try

    End Sub


    ''' <summary>
    ''' Unlike GeneraDiscoBanco, this method has no Try block, so any failure reaches the caller.
    ''' </summary>
    Friend Shared Sub GuardaRecibos(ByVal bd As MySqlConnection, ByVal ds As DataSet, ByVal adRecibos As MySqlDataAdapter, ByVal Periodo As Integer, ByVal FechaEfecto As Date, ByVal idUsuario As Integer)

        Dim ADMR As New MySqlDataAdapter("select * from movimientosrecibos", bd)
        TSFillSchema(ADMR, ds, SchemaType.Mapped, "movimientosrecibos", 20000)
        Dim CBMR As New MySqlCommandBuilder(ADMR)

        ' The period's cuotas row carries the series and the running ContadorRecibos. The counter
        ' is incremented in memory and written back only at the end.
        Dim CR As DataRow = Lee_Registro(bd, "cuotas", "Periodo='" & Periodo.ToString & "'")
        Dim drc As DataRow
        Dim dr As DataRow

        Dim draNuevos As DataRow() = ds.Tables("Recibos").Select("", "", DataViewRowState.Added)

        ' Added rows with Generar False were never saved, so removing them discards them instead
        ' of marking them for deletion.
        For i As Integer = draNuevos.Count - 1 To 0 Step -1

            If draNuevos(i).Item("Generar") = False Then
                ds.Tables("Recibos").Rows.Remove(draNuevos(i))
            End If

        Next

        ' The rows are selected again so that only the kept new receipts are numbered.
        draNuevos = ds.Tables("Recibos").Select("", "", DataViewRowState.Added)
        Dim drS As DataRow = Lee_Registro(bd, "enumeraciones", "idenumeracion=" & CR.Item("idSerie"))
        Dim idTipoMovimiento As Integer = Lee_Registro(bd, "enumeraciones", "codigo='MOVREC.GR'").Item("idenumeracion")


        For Each draN As DataRow In draNuevos

            ' Despues de grabar el recibo añadimos el registro del movimioento de generacion de recibo.

            CR.Item("ContadorRecibos") += 1
            draN.Item("idSerie") = CR.Item("idSerie")
            ' The code is built from the part of the series code after the first dot, the last two
            ' digits of the period, a dash and the counter padded to six digits. For example,
            ' series "SER.A", period 2024 and counter 57 give "A24-000057".
            draN.Item("CodigoRecibo") = drS.Item("Codigo").ToString.Split(".")(1) & CR("Periodo").ToString.Substring(2, 2) & "-" & CR("ContadorRecibos").ToString.PadLeft(6, "0")
            draN.Item("idUltimoMovimientoEconomico") = idTipoMovimiento
            draN.Item("FechaUltimoMovimientoEconomico") = FechaEfecto

            ' Concepto is cut to 255 characters and ConceptoAbreviado to 30 before saving.
            If draN.Item("Concepto").ToString.Length > 255 Then draN.Item("Concepto") = draN.Item("Concepto").ToString.Substring(0, 255)
            If draN.Item("ConceptoAbreviado").ToString.Length > 30 Then draN.Item("ConceptoAbreviado") = draN.Item("ConceptoAbreviado").ToString.Substring(0, 30)

            ' The payment-method row supplies the description written into the movement's
            ' Detalles.
            drc = Lee_Registro(bd, "enumeraciones", "idenumeracion=" & draN.Item("idFormaPago"))

            Dim STAR As DataRow = ds.Tables("movimientosrecibos").NewRow
            STAR.Item("CodigoRecibo") = draN.Item("CodigoRecibo")
            STAR.Item("idenumasociado") = draN.Item("idFormaPago")
            STAR.Item("idTipoMovimiento") = idTipoMovimiento
            STAR.Item("Detalles") = "FORMA PAGO INICIAL: " & drc.Item("descripcion")
            STAR.Item("FechaMovimiento") = Now
            STAR.Item("FechaValor") = FechaEfecto
            STAR.Item("idUsuario") = idUsuario
            ds.Tables("movimientosrecibos").Rows.Add(STAR)

        Next

        ' Receipts are saved before their movements. If either update throws, the counter below is
        ' not written.
        adRecibos.Update(ds, "recibos")
        ADMR.Update(ds, "movimientosrecibos")


        ' When no receipts were generated, the counter is written back unchanged.
        cyvezo.clFuncionesGenericas.EjecutaSqlMySQL(bd, "update cuotas set contadorrecibos=" & CR.Item("ContadorRecibos").ToString & " where Periodo=" & CR.Item("Periodo").ToString, False)

    End Sub


    ''' <summary>
    ''' Reads the whole file into memory and stores it with the type whose code is "TIPFIC."
    ''' followed by TipoFichero. First throws if no such type exists.
    ''' </summary>
    Friend Shared Function GuardaFicheroenBD(ByVal bd As norbeno.Datos.BBDD, ByVal NombreFichero As String, ByVal TipoFichero As String, ByVal Descripcion As String) As Integer

        Dim BDC As BBDDTaltatecSocios.asajasociosEntities = BBDDTaltatecSocios.Utilidades.Conectar(bd)

        Dim idTipoFichero As Integer = (From en As enumeraciones In BDC.enumeraciones Where en.Codigo = "TIPFIC." & TipoFichero).First.idenumeracion

        Dim F As New ficheros
        F.Descripcion = Descripcion
        F.Fichero = IO.File.ReadAllBytes(NombreFichero)
        F.Fecha = Now
        F.idTipo = idTipoFichero
        F.NombreFichero = IO.Path.GetFileName(NombreFichero)
        BDC.AddToficheros(F)
        BDC.SaveChanges()

        ' The id is read after SaveChanges, which fills in the key the database generated.
        Return F.idFichero

    End Function

    ''' <summary>
    ''' Errors are rethrown with the same message and the original exception as the inner exception,
    ''' so callers such as GeneraDiscoBanco report them.
    ''' </summary>
    Friend Shared Sub GeneraFichero(ByVal bd As MySqlConnection, ByVal Datos As norbeno.Bancos.SEPA.DatosFichero, ByVal Fichero As String, ByVal Descripcion As String)


        Try

            ' An existing file at the path is removed before generation, so a failed generation
            ' leaves no file there.
            If IO.File.Exists(Fichero) Then IO.File.Delete(Fichero)

            Dim MS As New IO.MemoryStream

            ' The file content is built in memory first, and the same bytes are then written to
            ' disk and stored in the ficheros table.
            norbeno.Bancos.SEPA.Utilidades.GeneraFichero19_14(Datos, MS)

            Dim FO As New IO.FileStream(Fichero, IO.FileMode.Create, IO.FileAccess.Write)
            Dim BF As Byte() = MS.ToArray
            FO.Write(BF, 0, BF.Length)
            FO.Close()

            ' The row is tagged with the type coded TIPFIC.SEPA1914, and its values are passed as
            ' parameters.
            norbeno.bbdd.EjecutaComandoMysql(bd, "INSERT INTO ficheros (Descripcion, Fecha, idTipo, Observaciones, Fichero, NombreFichero) VALUES (?, ?, ?, ?, ?, ?)", _
                                {Descripcion, Now, Lee_Registro(bd, "Enumeraciones", "codigo='TIPFIC.SEPA1914'").Item("idenumeracion"), "", BF, IO.Path.GetFileName(Fichero)})

        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Failures, including a receipt code that matches no row, which makes Rows(0) fail, are shown
    ''' in a message box.
    ''' </summary>
    Friend Shared Sub ReciboaOdt(ByVal bd As MySqlConnection, ByVal CodigoRecibo As String)

        Try

            Dim DS As New DataSet

            Dim DA As New MySqlDataAdapter("select recibos.*, entidades.* from recibos inner join entidades on entidades.codigoentidad=recibos.codigoentidad where CodigoRecibo=@CodigoRecibo", bd)
            DA.SelectCommand.Parameters.AddWithValue("@CodigoRecibo", CodigoRecibo)
            TSFillSchema(DA, DS, SchemaType.Mapped, "cabecera", 20000)
            TSFill(DA, DS, "cabecera", 20000)

            ' The three added columns exist only in the DataSet for the template. FechaVencimiento
            ' is left empty.
            DS.Tables("cabecera").Columns.Add(New DataColumn("RSO", GetType(String)))
            DS.Tables("cabecera").Columns.Add(New DataColumn("ExpedidoEn", GetType(String)))
            DS.Tables("cabecera").Columns.Add(New DataColumn("FechaVencimiento", GetType(Date)))

            DS.Tables("Cabecera").Rows(0).Item("RSO") = DS.Tables("Cabecera").Rows(0).Item("RazonSocial").ToString
            DS.Tables("Cabecera").Rows(0).Item("ExpedidoEn") = "SEVILLA"

            ' The template stored under the description "Recibo" is written to a temporary .odt
            ' file, filled from the DataSet and opened with the program associated with that file
            ' type.
            Dim TMPODT As String = ObtieneFicheroAleatorio("odt")
            Dim DRP As DataRow = Lee_Registro(bd, "Plantillas", "Descripcion='Recibo'")

            ByteArrayAFichero(DRP.Item("Plantilla"), TMPODT, True)

            Informes.RellenaODT(DS, TMPODT, True)
            Process.Start(TMPODT)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
