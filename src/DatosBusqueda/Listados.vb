' Declares plain data classes that hold filter criteria as public fields with default values and
' an empty public constructor. None of them has logic or calls another; callers fill the fields
' and read them back. Every class carries its own Version string next to its criteria. Because the
' classes are Serializable and have parameterless constructors, instances can be saved and
' restored by .NET serializers. Renaming, retyping or removing a public field therefore changes
' the shape of any stored data.
Imports BBDDTaltatecSocios.Datos
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports ProcesosClienteTaltatecSocios.BaseDeDatos


Namespace DatosBusqueda
    ''' <summary>
    ''' Marked Serializable so runtime serialization includes every public field, here a single
    ''' free-text expression beside Version.
    ''' </summary>
    <Serializable>
    Public Class ExpresionLibre
        Public Version As String = ""
        Public Expresion As String = ""
        ''' <summary>
        ''' The empty public constructor lets serializers such as XmlSerializer create an instance
        ''' before setting fields; adding another constructor without keeping this one would remove
        ''' that ability.
        ''' </summary>
        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class Bajas
        Public Version As String = ""
        ''' <summary>
        ''' Inicial and Final are non-nullable, so a range that was never set reads as
        ''' DateTime.MinValue rather than Nothing.
        ''' </summary>
        Public Inicial As DateTime
        Public Final As DateTime
        ''' <summary>
        ''' Defaults to 0 when no cause is assigned.
        ''' </summary>
        Public idCausa As Integer
        ''' <summary>
        ''' Has no initializer, so it starts as Nothing rather than an empty string.
        ''' </summary>
        Public DescripcionBaja As String
        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class Fechas
        Public Version As String = ""
        ''' <summary>
        ''' As in Bajas, unset bounds read as DateTime.MinValue.
        ''' </summary>
        Public Inicial As DateTime
        Public Final As DateTime
        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class Domicilios
        Public Version As String = ""
        ''' <summary>
        ''' Municipio, comarca and provincia each get a code, an Op value and a name as separate
        ''' strings. The same layout repeats in Fincas and OrganosDirectivos.
        ''' </summary>
        Public CodigoMunicipio As String = ""
        Public CodigoComarca As String = ""
        ''' <summary>
        ''' CodigoProvincia and OpMunicipio have no initializer and start as Nothing, while the
        ''' neighbouring strings start empty, so readers see two different unset values.
        ''' </summary>
        Public CodigoProvincia As String
        Public OpMunicipio As String
        Public OpComarca As String = ""
        Public OpProvincia As String = ""
        Public NombreMunicipio As String = ""
        Public NombreComarca As String = ""
        Public NombreProvincia As String = ""
        Public Seleccion As String = ""
        Public Sub New()

        End Sub
    End Class

    ''' <summary>
    ''' Each block of criteria has its own Filtrar Boolean, which defaults to False. The value
    ''' fields are stored independently of their flag, and nothing here clears or checks them when
    ''' the flag is off.
    ''' </summary>
    <Serializable>
    Public Class Recibos
        Public Version As String = ""

        ''' **** CONJUNTO DE RECIBOS POR FECHA DE EMISION  ************************
        Public FiltrarPorFechaEmision As Boolean
        ''' <summary>
        ''' Nullable dates can be Nothing, so either end of a range may be absent on its own.
        ''' </summary>
        Public FechaEmisionInicial As Date?
        Public FechaEmisionFinal As Date?

        ''' **** CONJUNTO DE RECIBOS POR FECHA DE PAGO  ************************
        Public FiltrarPorFechaPago As Boolean
        ''' <summary>
        ''' Integer selector that starts at 0; TipoFiltroFechaAnulacion follows the same pattern.
        ''' </summary>
        Public TipoFiltroFechaPago As Integer
        Public FechaPagoInicial As Date?
        Public FechaPagoFinal As Date?

        ''' **** CONJUNTO DE RECIBOS POR FECHA DE ANULACION  ************************
        Public FiltrarPorFechaAnulacion As Boolean
        Public TipoFiltroFechaAnulacion As Integer
        Public FechaAnulacionInicial As Date?
        Public FechaAnulacionFinal As Date?

        ''' **** CONTROL DE QUE SE PIDE ULTIMO MOVIMIENTO  ************************
        Public FiltrarPorUltimoMovimientoEconomico As Boolean

        ''' **** QUE SE PIDE FILTRAR POR FECHA DE ULTIMO MOVIMIENTO  ************************
        Public FiltrarPorFechaUltimoMovimiento As Boolean
        ''' **** CONJUNTO DE RECIBOS POR FECHA DEL ULTIMO MOVIMIENTO  ************************
        Public idTipoUltimoMovimiento As Integer
        ''' <summary>
        ''' The type and subtype ids default to 0.
        ''' </summary>
        Public idSubTipoUltimoMovimiento As Integer
        Public FechaUltimoMovimientoInicial As Date?
        Public FechaUltimoMovimientoFinal As Date?

        ''' **** CONJUNTO DE RECIBOS QUE TUVIERON ALGUN MOVIMIENTO []  ************************
        Public FiltrarPorFechaAlgunMovimiento As Boolean
        ''' <summary>
        ''' Repeats the UltimoMovimiento block with separate type, subtype and date fields, so both
        ''' sets of criteria can be held at the same time.
        ''' </summary>
        Public idTipoAlgunMovimiento As Integer
        Public idSubTipoAlgunMovimiento As Integer
        Public FechaAlgunMovimientoInicial As Date?
        Public FechaAlgunMovimientoFinal As Date?

        ''' **** CONJUNTO DE RECIBOS POR IMPORTE  ************************
        Public FiltrarPorFormaPago As Boolean
        ''' <summary>
        ''' Holds a single idFormaPago, not a list.
        ''' </summary>
        Public idFormaPago As Integer

        Public FiltrarPorImportes As Boolean
        ''' <summary>
        ''' Both bounds default to 0, and nothing here enforces ImporteMinimo &lt;= ImporteMaximo.
        ''' </summary>
        Public ImporteMinimo As Double
        Public ImporteMaximo As Double

        Public Sub New()

        End Sub
    End Class


    <Serializable>
    Public Class Fincas
        Public Version As String = ""
        '*************************
        Public CodigoMunicipio As String = ""
        Public CodigoComarca As String = ""
        Public CodigoProvincia As String = ""
        Public OpMunicipio As String = ""
        Public OpComarca As String = ""
        Public OpProvincia As String = ""
        Public NombreMunicipio As String = ""
        Public NombreComarca As String = ""
        Public NombreProvincia As String = ""
        Public Seleccion As String = ""
        '***************************************
        Public FiltrarPorSumatorios As Boolean
        ''' <summary>
        ''' Seven Boolean switches, each tied by suffix to an Op string and a Has Double; for
        ''' example, ExtReg goes with OpExtReg and HasExtReg. Adding a category needs all three
        ''' fields.
        ''' </summary>
        Public ExtReg As Boolean
        Public FruReg As Boolean
        Public OliReg As Boolean
        Public ExtSec As Boolean
        Public OliSec As Boolean
        Public Dehesa As Boolean
        Public TotalFinca As Boolean
        'operadores para aplicar a los sumatorios
        Public OpExtReg As String = ""
        Public OpFruReg As String = ""
        Public OpOliReg As String = ""
        Public OpExtSec As String = ""
        Public OpOliSec As String = ""
        Public OpDehesa As String = ""
        Public OpTotalFinca As String = ""
        'Cantidades para aplicar a los sumatorios
        Public HasExtReg As Double
        ''' <summary>
        ''' The Has amounts default to 0.
        ''' </summary>
        Public HasFruReg As Double
        Public HasOliReg As Double
        Public HasExtSec As Double
        Public HasOliSec As Double
        Public HasDehesa As Double
        Public HasTotalFinca As Double

        Public PalabrasFinca As String = ""
        Public Sub New()

        End Sub
    End Class


    <Serializable>
    Public Class OrganosDirectivos
        Public Version As String = ""
        Public idOrganos As String = ""
        Public NombreOrganos As String = ""
        Public CodigoMunicipio As String = ""
        Public CodigoComarca As String = ""
        Public CodigoProvincia As String = ""
        Public OpMunicipio As String = ""
        Public OpComarca As String = ""
        Public OpProvincia As String = ""
        Public NombreMunicipio As String = ""
        Public NombreComarca As String = ""
        Public NombreProvincia As String = ""
        Public Seleccion As String = ""
        Public Sub New()

        End Sub
    End Class


    <Serializable>
    Public Class TiposInformacion
        ''' <summary>
        ''' Version has no initializer here, so it starts as Nothing, unlike the classes above.
        ''' </summary>
        Public Version As String
        Public idTiposInformaciones As String = ""
        Public DescripcionTiposInformaciones As String = ""
        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class Miembrosde
        Public Version As String
        Public CodigoEntidadesPadre As String = ""
        Public RazonSocialEntidadesPadre As String = ""
        Public Sub New()

        End Sub
    End Class


    <Serializable>
    Public Class FormasRecepcion
        Public Version As String
        ''' <summary>
        ''' The three reception flags are independent Booleans, so any combination can be set,
        ''' including none.
        ''' </summary>
        Public Email As Boolean
        Public CorreoOrdinario As Boolean
        Public SMS As Boolean      ' <------------- para probar
        Public Sub New()

        End Sub
    End Class


End Namespace
