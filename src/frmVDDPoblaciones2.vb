' Acts as a municipality picker inside a grid drop-down: choosing a row copies the municipality
' code into a grid on the hosting form and returns the municipality name as the displayed value.
' On the partners form, the county name is also looked up and written back. A search box filters
' the list by name and is cleared whenever the form is shown.
Imports System.Data.SqlClient
Imports C1.Win.C1TrueDBGrid
Imports BBDDTaltatecSocios
Imports ProcesosServidorTaltatecSocios


Public Class frmVDDPoblaciones2

    Public clven As cablin.clVentana
    Public clcab As cablin.clCabLin
    ''' <summary>
    ''' Finds the host form four parent levels above OwnerControl and takes its clcab. The lookups
    ''' below use that connection, so the assignment must stay before them.
    ''' </summary>
    Private Sub TDRejilla_RetornaValorManual(ByRef Adaptador As System.Data.Common.DbDataAdapter, ByRef Columnas As C1.Win.C1TrueDBGrid.C1DataColumnCollection, ByRef ValorRetorno As Object) Handles TDRejilla.RetornaValorManual
        Try

            ' A row with an empty code changes nothing and leaves ValorRetorno untouched.
            If Columnas("CodigoMunicipio").Value.ToString <> "" Then
                If OwnerControl.Parent.Parent.Parent.Parent.Name.ToUpper = "FRMSOCIOS" Then
                    Dim _formularioSocios As frmSocios = OwnerControl.Parent.Parent.Parent.Parent
                    clcab = _formularioSocios.clCab
                    ' The owning control's name picks the target grid: TsRejFincas for
                    ' TSDDPOBLACIONFINCA, and tsrejOrganosDirectivos for any other control on the
                    ' partners form.
                    If OwnerControl.Name.ToUpper = "TSDDPOBLACIONFINCA" Then
                        _formularioSocios.TsRejFincas.Columns("CodigoMunicipio").Value = Columnas("CodigoMunicipio").Value.ToString

                        ValorRetorno = Columnas("Nombre").Value.ToString
                        Dim dr_Municipios As DataRow
                        Dim _comarcas As DataRow

                        dr_Municipios = cablin.clFuncionesGenericas.Lee_Registro(clcab.bdConexion, "municipios", "CodigoMunicipio=""" & Columnas("CodigoMunicipio").Value.ToString & """", "", 0, False, True, Nothing)
                        ' Reads the municipality row, then its county by CodigoComarca. The county
                        ' name is written only when that second read returns a row.
                        _comarcas = cablin.clFuncionesGenericas.Lee_Registro(clcab.bdConexion, "comarcas", "CodigoComarca=""" & dr_Municipios("CodigoComarca").ToString & """", "", 0, False, True, Nothing)

                        If Not (_comarcas Is Nothing) Then _formularioSocios.TsRejFincas.Columns("Comarca").Value = _comarcas("Nombre")
                    Else
                        _formularioSocios.tsrejOrganosDirectivos.Columns("CodigoMunicipio").Value = Columnas("CodigoMunicipio").Value.ToString

                        ValorRetorno = Columnas("Nombre").Value.ToString
                        Dim dr_Municipios As DataRow
                        Dim _comarcas As DataRow
                        dr_Municipios = cablin.clFuncionesGenericas.Lee_Registro(clcab.bdConexion, "municipios", "CodigoMunicipio=""" & Columnas("CodigoMunicipio").Value.ToString & """", "", 0, False, True, Nothing)
                        _comarcas = cablin.clFuncionesGenericas.Lee_Registro(clcab.bdConexion, "comarcas", "CodigoComarca=""" & dr_Municipios("CodigoComarca").ToString & """", "", 0, False, True, Nothing)

                        If Not (_comarcas Is Nothing) Then _formularioSocios.tsrejOrganosDirectivos.Columns("Comarca").Value = _comarcas("Nombre")
                    End If
                Else
                    ' Any host other than the partners form is treated as frmOrganosDirectivos.
                    ' Here only the code is written, with no county lookup.
                    Dim _form As frmOrganosDirectivos = OwnerControl.Parent.Parent.Parent.Parent
                    clcab = _form.clCab
                    _form.TsrejCompuestoPor.Columns("CodigoMunicipio").Value = Columnas("CodigoMunicipio").Value.ToString

                    ValorRetorno = Columnas("Nombre").Value.ToString

                End If
            End If
        Catch ex As Exception
            ' Errors from the cast or the reads are shown in a message box instead of leaving the
            ' grid event.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        clven.Filtrar(New String() {"municipios.Nombre"}, sender.text, True)
    End Sub

    Private Sub frmVDDPoblaciones2_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Clearing a non-empty search box raises TextChanged, so the list is filtered again with
        ' empty text.
        tbBusqueda.Text = ""
    End Sub
End Class
