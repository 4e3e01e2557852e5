' A Windows form for maintaining user groups: on load it opens a MySQL connection and gives it to
' a clCabLin header object bound to table GruposUsuarios with key idGrupo. The form then reacts to
' events from clCab: when a new record starts it assigns 1 to idGrupoMenu, and when the
' Descripcion field asks for a lookup window it registers frmVDDGruposUsuarios. The connection is
' disposed when the form closes.
Imports MySql.Data.MySqlClient
Imports ClosedXML
Imports ClosedXML.Excel
Imports System
Imports System.Data.OleDb

Public Class frmGruposUsuarios
    Inherits cablin.tsFormulario

    Public WithEvents clCab As cablin.clCabLin
    Public Shared sNumeroActuacion As String
    Public tp As New TabPage("Grupos de Usuarios")
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica
    Dim bdTaltatecSocios As New MySqlConnection
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente

    Public OtrosParametros As String
    Dim sNuevoConcepto As String
    Dim dNuevoImporte As Double

    Private Sub frmGruposUsuarios_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The exit confirmation is skipped only while the state is "S/I"; answering No cancels the
        ' close.
        If clCab.Estado <> "S/I" Then
            e.Cancel = (MsgBox("¿Está seguro de salir de la aplicación?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "¡Atención!") = MsgBoxResult.No)
        End If
    End Sub

    Private Sub frmGruposUsuarios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cablin.clFuncionesGenericas.AgregaBarraGenerica(Me, Me.tlbBarraGenerica)

        ' Only the first entry of dcn.BasesDatos is used, so dcn must be set before Load and must
        ' hold at least one database.
        bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
        bdTaltatecSocios.Open()
        clCab = New cablin.clCabLin(Me, "GruposUsuarios", bdTaltatecSocios, False, "", "idGrupo", "", "AP.GRUPOSUSUARIOS", dsc.idUsuario)
        ' Starting in "S/I" lets the form close without confirmation until another state is
        ' entered.
        clCab.Estado = "S/I"

        Me.tlbBarraGenerica.tlbODT.Visible = False
        RedibujaBarraGenerica(Me.tlbBarraGenerica.tbGenerico)


    End Sub

    Private Sub frmGruposUsuarios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado
        Try
            Select Case clCab.Estado
                Case "EXISTE"

                Case "S/I"
                Case "NUEVO"
                    clCab.AsignaValorAFila(clCab.drCabeceraActual, "idGrupoMenu", 1, True, False, False)
            End Select
        Catch ex As Exception
            ' Errors raised while reacting to a state change are shown in a message box and not
            ' rethrown.
            MsgBox(ex.Message, , "Error")
        End Try
    End Sub

    Private Sub clCab_InicializaVentanas(ByVal Campo As String) Handles clCab.InicializaVentanas
        ' The field name is upper-cased, so "Descripcion" matches in any letter case.
        Select Case Campo.ToUpper

            Case "DESCRIPCION"
                clCab.AnadeVentanas("Descripcion", New frmVDDGruposUsuarios, bdTaltatecSocios, "*", "GruposUsuarios", "Descripcion", "", "Descripcion", False, Nothing)


        End Select
    End Sub

End Class
