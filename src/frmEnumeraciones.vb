' Provides a form for editing groups of enumerations and their codes stored in MySQL, built on a
' header/line editing object. On load it adds the generic toolbar and opens a MySQL connection
' from the first configured database. It then hands that connection to the header object bound to
' "gruposenumeraciones" and starts in the "S/I" state. The header object's events drive everything
' else: saving is refused for hidden groups, and the group field's lookup lists only non-hidden
' groups. The parameters grid prefixes each code with the current group and clears the hidden flag
' on every row it saves.
Imports cablin
Imports periodo
Imports C1.Win.C1TrueDBGrid
Imports Procesos
Imports C1.Win.C1Command
Imports System
Imports C1.Win.C1Input
Imports C1.Win.C1List
Imports System.Runtime.InteropServices
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.Odbc
Imports System.Convert
Imports BBDDTaltatecSocios
Imports System.Windows.Forms

Public Class frmEnumeraciones
    Inherits cablin.tsFormulario

    Public WithEvents clCab As cablin.clCabLin
    Public tp As New TabPage("Enumeraciones")
    Public Shared sNumeroActuacion As String
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica
    Private bdTaltatecSocios As New MySqlConnection
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente
    Public OtrosParametros As String

    Private Sub frmEnumeraciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The confirmation is skipped only in the "S/I" state, which Load sets. In any other
        ' state, answering No sets e.Cancel, so the form stays open.
        If clCab.Estado <> "S/I" Then
            e.Cancel = MsgBox("¿Está seguro de salir de la aplicación?", _
            MsgBoxStyle.YesNo + _
            MsgBoxStyle.Question + _
            MsgBoxStyle.Critical, _
            "¡Atención!") = MsgBoxResult.No
        End If
    End Sub

    Private Sub frmEnumeraciones_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the connection that Load created and opened, since Load replaces the field's
        ' initial instance.
        bdTaltatecSocios.Dispose()
    End Sub

    Private Sub frmEnumeraciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cablin.clFuncionesGenericas.AgregaBarraGenerica(Me, tlbBarraGenerica)
        ' Uses only the first entry of dcn.BasesDatos, so dcn must be assigned before the form
        ' loads.
        bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
        bdTaltatecSocios.Open()
        ' clCab receives the already opened connection, so Open must come first.
        clCab = New cablin.clCabLin(Me, "gruposenumeraciones", bdTaltatecSocios, False, , , , "AP.BAJASOCIOS", dsc.idUsuario)
        clCab.Estado = "S/I"

        RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)

    End Sub

    Private Sub clCab_AntesDeAlmacenarCabecera(ByRef Cancelar As Boolean, ByVal Simulacion As Boolean) Handles clCab.AntesDeAlmacenarCabecera
        ' Saving is cancelled for any group whose "oculto" column is true.
        If CBool(clCab.drCabeceraActual("oculto")) Then
            MsgBox("No se puede cambiar este grupo.", vbExclamation + vbOKOnly, "Atención")
            Cancelar = True
        End If

    End Sub

    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado
        Try
            Select Case clCab.Estado
                Case "EXISTE"
                Case "NUEVO"

                Case "S/I"

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly, "Error")

        End Try

    End Sub


    Private Sub clCab_InicializaVentanas(ByVal Campo As String) Handles clCab.InicializaVentanas
        Select Case Campo.ToUpper
            Case "GRUPO"
                ' The lookup reads gruposenumeraciones filtered by oculto=false, so hidden groups
                ' cannot be picked.
                clCab.AnadeVentanas("grupo", New frmVDDGruposEnum, Me.bdTaltatecSocios, "*", "gruposenumeraciones", "Descripcion", "oculto=false", "grupo", False)
        End Select

    End Sub

    Private Sub clCab_DespuesAsignarValor(ByVal sender As Object) Handles clCab.DespuesAsignarValor
        Try
            Select Case clFuncionesGenericas.Ttag(CStr(sender.TAG), "NBD").ToUpper

            End Select
           
        Catch ex As Exception
            MsgBox(ex.Message)
            
        End Try

    End Sub

    Private Sub TsrejParametros_AntesActualizarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn, ByRef ValorAnterior As Object, ByRef Cancelar As Boolean) Handles TsrejParametros.AntesActualizarColumna
        Select Case e.DataField.ToUpper
            Case "CODIGO"
                ' For example, with group "EST", typing "ABIERTO" stores "EST.ABIERTO". A value
                ' already starting with "EST." stays unchanged, and a blank value stays blank.
                If Trim(e.Value.ToString) <> "" _
                    And Not e.Value.ToString.StartsWith(clCab.drCabeceraActual("Grupo") & ".") Then
                    e.Value = clCab.drCabeceraActual("Grupo") & "." & e.Value
                End If
        End Select

    End Sub

    Private Sub TsrejParametros_AntesActualizarFila(ByVal sender As Object, ByRef Cancelar As Boolean) Handles TsrejParametros.AntesActualizarFila
        ' Every row saved from the grid is marked not hidden, whatever its previous value.
        TsrejParametros.Columns("oculto").Value = False
    End Sub

End Class
