' Designer-side part of a form that cleans up its components on disposal and declares state the
' form works with: a tab page, a toolbar and a menu item that raise events, a MySQL connection,
' client configuration, connection and session objects, and two datasets with their views.
Imports System.Windows.Forms
Imports System.Data
Imports C1.C1Excel

Imports ClosedXML.Excel

Imports MySql.Data.MySqlClient
Imports C1.C1Pdf
Imports BBDDTaltatecSocios
Imports ProcesosServidorTaltatecSocios


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSelecEntidades
    Inherits cablin.tsFormulario

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the components
        ' throws.
        Try
            ' Components are released only when disposing is True, not on the finalizer path,
            ' where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public tp As New TabPage("Comunicaciones e Informes de Socios/Entidades")

    Private WithEvents tlbBarraGenerica As ucBarraGenerica = New ucBarraGenerica
    ''' <summary>
    ''' Shared, so one value is seen by every instance of this form.
    ''' </summary>
    Public Shared sNumeroActuacion As String

    Private bdTaltatecSocios As New MySqlConnection

    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente
    Public OtrosParametros As String
    Private ds As New DataSet
    Private dsArchivos As New DataSet

    Private dv As DataView
    Private dvArchivos As DataView

    ''' <summary>
    ''' WithEvents lets methods marked with Handles receive this menu item's Click.
    ''' </summary>
    Private WithEvents miEliminaAdjunto As New MenuItem("Elimina Adjunto")

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
