' Lists templates from one enumeration group and merges a chosen template with data about one
' entity. On a button click or a grid double-click, a dataset is filled with three tables for that
' entity: its row, its newest receipt, and its fincasmunicipios rows. The template is then written
' as an ODT or DOCX file, recorded in the entity's history and opened. The caller sets bd,
' sCodigoEntidad, idUsuario and dcn before the form loads.
Imports MySql.Data.MySqlClient

Public Class frmVenImpresosEntidades

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connection used by every query in the form, including the grid load, so it must be set
    ''' before Load runs.
    ''' </summary>
    Friend bd As MySqlConnection
    ''' <summary>
    ''' A Nothing value is sent to the queries as an empty string.
    ''' </summary>
    Friend sCodigoEntidad As String
    Friend idUsuario As Integer
    ''' <summary>
    ''' Its first database, not bd, receives the history record of each generated file.
    ''' </summary>
    Friend dcn As tsl5.Datos.DatosConexionCliente

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Escape and Enter both just close the form, so Enter does not generate a document.
    ''' </summary>
    Private Sub frmVenImpresosEntidades_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case Chr(27)
                Me.Close()
            Case Chr(13)
                Me.Close()
        End Select
    End Sub

    Private Sub frmVenImpresosEntidades_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim IdGrupo As String
        Dim dt As DataTable
        Dim dv As DataView

        ' Looks up the id of the GRUPLA.ENT enumeration; that id is the group whose templates the
        ' grid offers.
        IdGrupo = cablin.clFuncionesGenericas.LeeRegistroMySQL(bd, "enumeraciones", "Codigo='GRUPLA.ENT'", "", 0, False, True, Nothing)("idenumeracion").ToString

        ' Only code and description are loaded for the grid; the template itself is read later by
        ' its code.
        dt = cablin.clFuncionesGenericas.LeeRegistrosSQLMySQL(bd, "select Codigo, Descripcion from plantillas where idGrupo='" & MySqlHelper.EscapeString(IdGrupo) & "'", True, "DATASET", "TABLA")
        dt.TableName = "Plantillas"
        dv = New DataView(dt)
        TDRejilla.SetDataBinding(dv, "", True)
    End Sub

    Private Sub GeneraImpreso_Click(sender As System.Object, e As System.EventArgs) Handles GenerarImpreso.Click
        Try
            Dim daEntidad, daRecibo, daFincasMunicipios As MySqlDataAdapter
            Dim dsInforme As DataSet
            Dim dr As DataRow
            Dim sCodigoTipoPlantilla As String
            Dim sFicheroSalidaODT As String
            Dim sFicheroSalidaDOCX As String


            dsInforme = New DataSet

            ' The dataset's table names cabecera, T1 and T2 are what the filled template sees;
            ' each table gets its schema before its data.
            daEntidad = New MySqlDataAdapter("select * from entidades where CodigoEntidad=@CodigoEntidad", bd)
            daEntidad.SelectCommand.Parameters.AddWithValue("@CodigoEntidad", If(sCodigoEntidad, ""))
            cablin.clFuncionesGenericas.TSFillSchema(daEntidad, dsInforme, SchemaType.Mapped, "cabecera", 20000)
            cablin.clFuncionesGenericas.TSFill(daEntidad, dsInforme, "cabecera", 20000)

            ' The descending date order with LIMIT 1 leaves T1 with at most the latest receipt.
            daRecibo = New MySqlDataAdapter("select * from recibos where CodigoEntidad=@CodigoEntidad order by FechaEmision DESC LIMIT 1", bd)
            daRecibo.SelectCommand.Parameters.AddWithValue("@CodigoEntidad", If(sCodigoEntidad, ""))
            cablin.clFuncionesGenericas.TSFillSchema(daRecibo, dsInforme, SchemaType.Mapped, "T1", 20000)
            cablin.clFuncionesGenericas.TSFill(daRecibo, dsInforme, "T1", 20000)

            daFincasMunicipios = New MySqlDataAdapter("select * from fincasmunicipios where CodigoEntidad=@CodigoEntidad", bd)
            daFincasMunicipios.SelectCommand.Parameters.AddWithValue("@CodigoEntidad", If(sCodigoEntidad, ""))
            cablin.clFuncionesGenericas.TSFillSchema(daFincasMunicipios, dsInforme, SchemaType.Mapped, "T2", 20000)
            cablin.clFuncionesGenericas.TSFill(daFincasMunicipios, dsInforme, "T2", 20000)


            ' Reads the full template row for the code in the grid's current row.
            dr = cablin.clFuncionesGenericas.Lee_Registro(bd, "Plantillas", "Codigo='" & MySqlHelper.EscapeString(TDRejilla.Columns("Codigo").Text) & "'", "", 0, False, True, Nothing)
            ' The template's idTipo is resolved to an enumeration code, and that code chooses the
            ' output format.
            sCodigoTipoPlantilla = cablin.clFuncionesGenericas.Lee_Registro(bd, "enumeraciones", "idenumeracion=" & dr("idTipo").ToString, "", 0, False, True, Nothing)("Codigo")

            Select Case sCodigoTipoPlantilla
                Case "TIPPLA.ODT"

                    sFicheroSalidaODT = tsl5.Utilidades.ObtieneFicheroAleatorio("odt")
                    tsl5.Utilidades.ByteArrayAFichero(dr("Plantilla"), sFicheroSalidaODT, True)

                    ProcesosServidorTaltatecSocios.Procesos.PreparaCamposParaODT(bd, dsInforme, Now)

                    tsl5.Informes.RellenaODT(dsInforme, sFicheroSalidaODT, True)

                    ' History is written before the file is opened.
                    InsertaHistoricoEntidadesConFichero(dcn.BasesDatos(0), sCodigoEntidad, "TIPFIC.CARENT", "odt", "TIPHIS.IMP", "Impresión : " & dr("Descripcion"), sFicheroSalidaODT, idUsuario)

                    System.Diagnostics.Process.Start(sFicheroSalidaODT)

                Case "TIPPLA.DOCX"
                    sFicheroSalidaDOCX = tsl5.Utilidades.ObtieneFicheroAleatorio("docx")

                    ProcesosServidorTaltatecSocios.Procesos.PreparaCamposParaODT(bd, dsInforme, Now)


                    ' Only the cabecera table is merged into a DOCX, so T1 and T2 do not reach
                    ' this format.
                    tsl5.Ficheros.ByteArrayAFichero(tsWPF.Utilidades.Docx.CombinaDocx(dsInforme.Tables("cabecera"), dr("Plantilla"), False, 1000), sFicheroSalidaDOCX, True)

                    InsertaHistoricoEntidadesConFichero(dcn.BasesDatos(0), sCodigoEntidad, "TIPFIC.CARENT", "docx", "TIPHIS.IMP", "Impresión : " & dr("Descripcion"), sFicheroSalidaDOCX, idUsuario)

                    System.Diagnostics.Process.Start(sFicheroSalidaDOCX)

                Case Else
                    ' Any other template type ends up in the catch below, and no file is produced.
                    Throw New Exception("Tipo de plantilla no soportado.")
            End Select

        Catch ex As System.Exception
            ' Every failure is shown as a message box and is not raised further.
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub TDRejilla_DoubleClick(sender As Object, e As EventArgs) Handles TDRejilla.DoubleClick
        ' Passes Nothing for both arguments, which is harmless because the handler never reads
        ' them.
        GeneraImpreso_Click(Nothing, Nothing)
    End Sub
End Class
