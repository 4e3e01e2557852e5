''' <summary>
''' Lookup form over municipalities whose grid hands the chosen row back to whatever form or control
''' opened it. Typing in the search box filters the list by municipality name through clven, and
''' showing the form clears that box. When a row is picked, the handler checks the owner's form name
''' first and then the type of the owner's parent control. For the members form and the three user
''' controls it replaces clcab with that owner's clCab before any writes. Those three controls and
''' the municipalities form get the municipality code back, while the members form gets the name and
''' has its header row filled from related tables.
''' </summary>
Public Class frmVDDPoblaciones
    Public clven As cablin.clVentana
    Public clcab As cablin.clCabLin
    Private Sub TDRejilla_RetornaValorManual( _
                     ByRef Adaptador As System.Data.Common.DbDataAdapter, _
                     ByRef Columnas As C1.Win.C1TrueDBGrid.C1DataColumnCollection, _
                     ByRef ValorRetorno As Object _
                     ) Handles TDRejilla.RetornaValorManual

        'Vamos a facilitar los datos usuales a otras tablas
        Try

            ' A row with an empty code leaves ValorRetorno untouched, so nothing is handed back.
            If Columnas("CodigoMunicipio").Value.ToString <> "" Then

                ' Form names are compared in upper case, so the match ignores their casing.
                If OwnerControl.FindForm().Name.ToUpper = "FRMMUNICIPIOS" Then
                    ValorRetorno = Columnas("CodigoMunicipio").Value

                ElseIf OwnerControl.FindForm().Name.ToUpper = "FRMSOCIOS" Then
                    Dim frs As frmSocios = CType(OwnerControl.FindForm(), frmSocios)
                    clcab = frs.clCab

                    ' The province and comarca lookups use codes read from this municipality
                    ' record, so this read must come first.
                    Dim drMunic As DataRow = _
                         cablin.clFuncionesGenericas.Lee_Registro( _
                            clcab.bdConexion, "municipios", "CodigoMunicipio=""" & Columnas("CodigoMunicipio").Value & """", "", 0, False, True, Nothing)

                    Dim drProv As DataRow = _
                        cablin.clFuncionesGenericas.Lee_Registro( _
                           clcab.bdConexion, "provincias", "CodigoProvincia=""" & drMunic!CodigoProvincia.ToString & """", "", 0, False, True, Nothing)

                    Dim drComarca As DataRow = _
                        cablin.clFuncionesGenericas.Lee_Registro( _
                           clcab.bdConexion, "comarcas", "CodigoComarca=""" & drMunic!CodigoComarca.ToString & """", "", 0, False, True, Nothing)

                    clcab.colControles("Poblacion").value = drMunic!Nombre.ToString.ToUpper

                    ' Province and comarca are written only when their records are found, while
                    ' Nacion is set in every case.
                    If Not drProv Is Nothing Then _
                        clcab.AsignaValorAFila( _
                        clcab.drCabeceraActual, "Provincia", _
                        drProv!Nombre.ToString.ToUpper, True, True, True)

                    If Not drComarca Is Nothing Then _
                             clcab.AsignaValorAFila(clcab.drCabeceraActual, "N-E:Comarca", drComarca!Nombre.ToString.ToUpper, False, True, True)


                    clcab.drCabeceraActual("Nacion") = "ESPAÑA"

                    clcab.drCabeceraActual("CodigoMunicipio") = Columnas("CodigoMunicipio").Value

                    ' The code is already stored in the header row above, so the name is what goes
                    ' back to the field.
                    ValorRetorno = Columnas("Nombre").Value

                ElseIf OwnerControl.Parent.GetType Is GetType(ucDOMICILIOS) Then
                    Dim ctlfr As ucDOMICILIOS = CType(OwnerControl.Parent, ucDOMICILIOS)

                    clcab = ctlfr.clCab

                    ValorRetorno = Columnas("CodigoMunicipio").Value
                    ctlfr.tbMunicipio.Text = CType(Columnas("Nombre").Value, String)

                ElseIf OwnerControl.Parent.GetType Is GetType(ucFINCAS) Then
                    Dim ctlfr As ucFINCAS = CType(OwnerControl.Parent, ucFINCAS)

                    clcab = ctlfr.clCab

                    ValorRetorno = Columnas("CodigoMunicipio").Value
                    ctlfr.tbMunicipio.Text = CType(Columnas("Nombre").Value, String)

                ElseIf OwnerControl.Parent.GetType Is GetType(ucORGANOSDIRECTIVOS) Then
                    Dim ctlfr As ucORGANOSDIRECTIVOS = CType(OwnerControl.Parent, ucORGANOSDIRECTIVOS)

                    clcab = ctlfr.clCab

                    ValorRetorno = Columnas("CodigoMunicipio").Value
                    ctlfr.tbMunicipio.Text = CType(Columnas("Nombre").Value, String)

                End If
            End If
        Catch ex As Exception
            ' Any failure in the lookups or casts is only shown in a message box, and ValorRetorno
            ' keeps whatever value it held at that point.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        ' Filters on municipios.Nombre using the text currently typed.
        clven.Filtrar(New String() {"municipios.Nombre"}, sender.text, True)
    End Sub

 
    Private Sub frmVDDPoblaciones_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Clears leftover search text, which raises TextChanged only if the box was not already
        ' empty.
        tbBusqueda.Text = ""
    End Sub
End Class
