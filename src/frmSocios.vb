' Declares the designer-managed half of a Windows Forms partial class that inherits
' cablin.tsFormulario. It holds the WithEvents control fields, a tab page, a generic toolbar, a
' MySQL connection object and configuration fields, along with construction and disposal. The
' constructor runs InitializeComponent, and Dispose releases the components container before the
' base class disposes.
Option Strict Off

Imports ITaltatecSociosNR.ITaltatecSociosNR


Imports CabLin
Imports ProcesosServidorTaltatecSocios.ProcesosServidorTaltatecSocios

Imports cablin.Util
Imports clases.Intercambio
Imports clases

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSocios
    Inherits cablin.tsFormulario

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses anywhere in the partial class bind to these controls'
    ''' events, and Friend makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tsddPoblacion As cablin.tsDropDown
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tsddPoblacionFinca As cablin.tsDropDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TsDropDown6 As cablin.tsDropDown
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents C1DateEdit1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents HistorialRecibos As System.Windows.Forms.TabPage
    Friend WithEvents tsrejHistorialRecibos As cablin.TSRejilla
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents C1DateEdit2 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label

    ''' <summary>
    ''' A new tab page titled "Socios y Entidades" is created for each form instance, and it is
    ''' public so callers can take it.
    ''' </summary>
    Public tp As New TabPage("Socios y Entidades")

    ''' <summary>
    ''' Shared, so one value exists for the whole class and every open instance reads and overwrites
    ''' the same string.
    ''' </summary>
    Public Shared sNumeroActuacion As String

    ''' <summary>
    ''' Built during field initialization, before the constructor body calls InitializeComponent.
    ''' </summary>
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica

    ''' <summary>
    ''' Made with the default constructor, so it starts closed and without a connection string.
    ''' </summary>
    Dim bdTaltatecSocios As New MySql.Data.MySqlClient.MySqlConnection

#Region "Declaraciones y Metodos nuevos"
    'Parametrizaciones
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente

    Public OtrosParametros As String

    Dim bNomostrarAlerta As Boolean

    Dim dsCopia As DataSet
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base class is disposed even if disposing the components throws.
        Try
            ' On the finalizer path disposing is False, so the components container is left alone;
            ' the Nothing check covers a form that never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
