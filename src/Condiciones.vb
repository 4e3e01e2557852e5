Imports System.Globalization
Imports System.IO
Imports System.Xml.Serialization
Imports MySql.Data.MySqlClient
Imports ProcesosClienteTaltatecSocios.DatosBusqueda

''' <summary>
''' Condiciones de búsqueda de frmSelecEntidades. Cada condición de la tabla condiciones (su
''' descripción en mayúsculas sin espacios) tiene tres métodos, que se buscan por nombre:
''' Apertura_X muestra su panel en frmVDDValoresBusqueda, Aceptar_X lee el panel, lo guarda
''' serializado en xmlObjeto y pone el texto en Valor de la línea, y MYSQL_X devuelve la consulta
''' de entidades que cumplen la condición guardada en la línea.
''' </summary>
Public Class Condiciones

#Region "Consultas base"

    ''' <summary>Entidades con su municipio, provincia, comarca y causa de baja; Where puede ir vacío.</summary>
    Public Shared Function ObtieneSqlEntidadesInicial(ByVal Where As String) As String
        ' Left joins keep entities that have no municipio or no cause of removal. A blank Where
        ' adds no clause. Every MYSQL_ method below passes a non-empty condition.
        Return "select entidades.*, municipios.Nombre as NombreMunicipio, provincias.Nombre as NombreProvincia, comarcas.Nombre as Comarca, " &
            "enumeraciones.descripcion as CausaBaja FROM entidades " &
            "left join enumeraciones on enumeraciones.idenumeracion=entidades.idcausabaja " &
            "left join municipios on entidades.codigomunicipio=municipios.codigomunicipio " &
            "left join comarcas on comarcas.codigocomarca=municipios.codigocomarca " &
            "left join provincias on provincias.codigoprovincia=municipios.codigoprovincia" &
            If(Where.Trim = "", "", " where " & Where)
    End Function

    ''' <summary>
    ''' Unlike ObtieneSqlEntidadesInicial, "where" is always written, so callers pass a condition
    ''' ("false" at least). The alias fincas is the name SqlFincas and SqlLugar use for its columns.
    ''' </summary>
    Public Shared Function ObtieneSqlFincas(ByVal Where As String) As String
        Return "select * from fincasmunicipios as fincas where " & Where
    End Function

    ''' <summary>
    ''' Same contract: Where must be non-empty, and column names are qualified with recibos.
    ''' </summary>
    Public Shared Function ObtieneSqlRecibos(ByVal Where As String) As String
        Return "select recibos.* from recibos where " & Where
    End Function

    ''' <summary>
    ''' The condition is usually a subquery on recibos built by SqlRecibos.
    ''' </summary>
    Public Shared Function obtienesqlMovimientosRecibos(ByVal Where As String) As String
        Return "select movimientosrecibos.* from movimientosrecibos where " & Where
    End Function

#End Region

#Region "BAJAS"

    ''' <summary>
    ''' Each Apertura_ method only builds a panel and hands it to Muestra, which names it "UC" so
    ''' the matching Aceptar_ method can find it in frm.Controls.
    ''' </summary>
    Public Sub Apertura_BAJAS(ByVal frm As frmVDDValoresBusqueda)
        Muestra(frm, New ucBAJA)
    End Sub

    Public Sub Aceptar_BAJAS(ByVal frm As frmVDDValoresBusqueda, ByRef Mensaje As String)
        ' Finds the panel that Muestra added under the name "UC".
        Dim uc As ucBAJA = frm.Controls("UC")
        ' FechaDe returns Date.MinValue for an empty date. TextoRango and SqlRango then drop that
        ' bound, so both dates may stay empty and every removal matches.
        Dim d As New Bajas With {.Inicial = FechaDe(uc.FechaInicial), .Final = FechaDe(uc.FechaFinal)}
        Dim Texto = "Bajas" & TextoRango(d.Inicial, d.Final)
        If uc.cbFiltrarCausa.Checked Then
            ' Setting Mensaje and returning leaves the parameter line unchanged. Guarda is reached
            ' only when all checks pass.
            If uc.tsddCausa.Value.ToString = "" Then Mensaje = "Debe escoger la causa de la baja" : Return
            d.DescripcionBaja = uc.tsddCausa.Value.ToString
            ' Converts the chosen description to its id in group CAUBAJ. It throws if no
            ' enumeration has that description.
            d.idCausa = IdEnumeracion(frm, "CAUBAJ", d.DescripcionBaja)
            Texto &= " por " & d.DescripcionBaja
        End If
        Guarda(frm, d, Texto)
    End Sub

    ''' <summary>
    ''' Example: only an initial date and idCausa 5 give "entidades.FechaBaja is not null and
    ''' DATE(entidades.FechaBaja)&gt;='…' and entidades.idcausabaja=5". An idCausa of 0 means no
    ''' cause filter.
    ''' </summary>
    Public Function MYSQL_BAJAS(ByVal Linea As DataRow) As String
        Dim d As Bajas = Lee(Of Bajas)(Linea)
        Return ObtieneSqlEntidadesInicial("entidades.FechaBaja is not null" & SqlRango("entidades.FechaBaja", d.Inicial, d.Final) &
            If(d.idCausa = 0, "", " and entidades.idcausabaja=" & d.idCausa))
    End Function

#End Region

#Region "FECHA ALTA"

    Public Sub Apertura_FECHAALTA(ByVal frm As frmVDDValoresBusqueda)
        Muestra(frm, New ucFECHAS)
    End Sub

    Public Sub Aceptar_FECHAALTA(ByVal frm As frmVDDValoresBusqueda, ByRef Mensaje As String)
        Dim uc As ucFECHAS = frm.Controls("UC")
        Dim d As New Fechas With {.Inicial = FechaDe(uc.FechaInicial), .Final = FechaDe(uc.FechaFinal)}
        ' Unlike BAJAS, at least one date is required here, because without one the condition
        ' would match every entity.
        If d.Inicial = Date.MinValue And d.Final = Date.MinValue Then Mensaje = "Debe indicar alguna fecha" : Return
        Guarda(frm, d, "Alta" & TextoRango(d.Inicial, d.Final))
    End Sub

    Public Function MYSQL_FECHAALTA(ByVal Linea As DataRow) As String
        Dim d As Fechas = Lee(Of Fechas)(Linea)
        ' "true" starts the clause so the " and …" pieces from SqlRango can be appended directly.
        Return ObtieneSqlEntidadesInicial("true" & SqlRango("entidades.FechaAlta", d.Inicial, d.Final))
    End Function

#End Region

#Region "DOMICILIOS"

    Public Sub Apertura_DOMICILIOS(ByVal frm As frmVDDValoresBusqueda)
        Muestra(frm, New ucDOMICILIOS)
    End Sub

    Public Sub Aceptar_DOMICILIOS(ByVal frm As frmVDDValoresBusqueda, ByRef Mensaje As String)
        Dim d As New Domicilios
        ' LeeLugar returns an error text when a level is chosen without a code. With "Cualquier
        ' municipio", Seleccion stays empty, and the next line reports it.
        Mensaje = LeeLugar(frm.Controls("UC"), d)
        If Mensaje = "" And d.Seleccion = "" Then Mensaje = "Debe escoger municipio, comarca o provincia"
        If Mensaje = "" Then Guarda(frm, d, "Domicilio en " & TextoLugar(d))
    End Sub

    Public Function MYSQL_DOMICILIOS(ByVal Linea As DataRow) As String
        ' SqlLugar filters on the entity's own municipio code, either directly or through
        ' municipios for comarca or provincia.
        Return ObtieneSqlEntidadesInicial(SqlLugar(Lee(Of Domicilios)(Linea), "entidades.CodigoMunicipio"))
    End Function

#End Region

#Region "EXPRESION LIBRE"

    Public Sub Apertura_EXPRESIONLIBRE(ByVal frm As frmVDDValoresBusqueda)
        Muestra(frm, New ucEXPRESIONLIBRE)
    End Sub

    Public Sub Aceptar_EXPRESIONLIBRE(ByVal frm As frmVDDValoresBusqueda, ByRef Mensaje As String)
        Dim uc As ucEXPRESIONLIBRE = frm.Controls("UC")
        If uc.ExpresionLibre.Text.Trim = "" Then Mensaje = "Debe escribir la expresión" : Return
        ' The trimmed text is stored both as the condition and as the visible text of the line.
        Guarda(frm, New ExpresionLibre With {.Expresion = uc.ExpresionLibre.Text.Trim}, uc.ExpresionLibre.Text.Trim)
    End Sub

    ''' <summary>La expresión es SQL escrito por el usuario y entra tal cual, entre paréntesis.</summary>
    Public Function MYSQL_EXPRESIONLIBRE(ByVal Linea As DataRow) As String
        Return ObtieneSqlEntidadesInicial("(" & Lee(Of ExpresionLibre)(Linea).Expresion & ")")
    End Function

#End Region

#Region "FINCAS"

    ''' <summary>Por cultivo: sufijo de los campos de Fincas, casilla, operador y valor del panel, columna de fincas y nombre.</summary>
    Private Shared ReadOnly Cultivos As String(,) = {
        {"ExtReg", "cgHExtReg", "tsddOperExtReg", "HasExtReg", "HasExtensivoRegadio", "Extensivo regadío"},
        {"FruReg", "cgHFruReg", "tsddOperFruReg", "HasFruReg", "HasFrutal", "Frutal regadío"},
        {"OliReg", "cgHOliReg", "tsddOperOliReg", "HasOliReg", "HasOlivarRegadio", "Olivar regadío"},
        {"ExtSec", "cgHExtSec", "tsddOperExtSec", "HasExtSec", "HasExtensivoSecano", "Extensivo secano"},
        {"OliSec", "cgHOliSec", "tsddOperOliSec", "HasOliSec", "HasOlivarSecano", "Olivar secano"},
        {"Dehesa", "cgHDeh", "tsddOperDeh", "HasDeh", "HasDehesa", "Dehesa"},
        {"TotalFinca", "cgHTotal", "tsddOperTotalHas", "HasTotal", "TotalHas", "Total"}}

    Public Sub Apertura_FINCAS(ByVal frm As frmVDDValoresBusqueda)
        Muestra(frm, New ucFINCAS)
    End Sub

    Public Sub Aceptar_FINCAS(ByVal frm As frmVDDValoresBusqueda, ByRef Mensaje As String)
        Dim uc As ucFINCAS = frm.Controls("UC")
        Dim d As New Fincas With {.FiltrarPorSumatorios = uc.cbFiltrarPorSumatorios.Checked, .PalabrasFinca = uc.tbPalabras.Text.Trim}
        Mensaje = LeeLugar(uc, d)
        If Mensaje <> "" Then Return
        ' "Sin fincas" overrides any place LeeLugar set. SqlLugar and MYSQL_FINCAS then treat
        ' SINFINCAS as "no place".
        If uc.rbSinFincas.Checked Then d.Seleccion = "SINFINCAS"
        Dim Texto = If(d.Seleccion = "SINFINCAS", "Sin fincas", "Fincas" & If(d.Seleccion = "", "", " en " & TextoLugar(d)))
        ' For each checked crop row, the three Fincas fields named from column 0 are set by
        ' reflection. For row "ExtReg" these are ExtReg=True, OpExtReg and HasExtReg. Ctl returns
        ' Object, so .Checked, .Text and .Value are resolved at run time.
        For i = 0 To Cultivos.GetUpperBound(0)
            If Not Ctl(uc, Cultivos(i, 1)).Checked Then Continue For
            Dim Op As String = Ctl(uc, Cultivos(i, 2)).Text
            If Op = "" Then Mensaje = "Debe escoger el operador de " & Cultivos(i, 5) : Return
            ' An empty hectare box counts as 0.
            Dim Has As Double = CDbl(If(Ctl(uc, Cultivos(i, 3)).Value, 0))
            Campo(d, Cultivos(i, 0), True) : Campo(d, "Op" & Cultivos(i, 0), Op) : Campo(d, "Has" & Cultivos(i, 0), Has)
            ' Example: Extensivo regadío checked with ">" and 10.5 adds ", Extensivo regadío >
            ' 10.5". The "0.##" format drops trailing zeros.
            Texto &= ", " & Cultivos(i, 5) & " " & Op & " " & Has.ToString("0.##")
        Next
        If d.PalabrasFinca <> "" Then Texto &= ", nombre con: " & d.PalabrasFinca
        If d.FiltrarPorSumatorios Then Texto &= " (sumando todas sus fincas)"
        Guarda(frm, d, Texto)
    End Sub

    Public Function MYSQL_FINCAS(ByVal Linea As DataRow) As String
        Dim d As Fincas = Lee(Of Fincas)(Linea)
        ' With "Sin fincas", the result is the entities whose code does not appear in fincas.
        If d.Seleccion = "SINFINCAS" Then Return ObtieneSqlEntidadesInicial("entidades.CodigoEntidad not in (select CodigoEntidad from fincas)")
        Return ObtieneSqlEntidadesInicial("entidades.CodigoEntidad in (" & SqlEntidadesFincas(d) & ")")
    End Function

    ''' <summary>Las fincas que se muestran de las entidades halladas con esta condición.</summary>
    Public Function MYSQL_FINCAS_FINCAS(ByVal Linea As DataRow) As String
        Dim d As Fincas = Lee(Of Fincas)(Linea)
        ' Entities without fincas have no fincas to show, so the result set is empty.
        If d.Seleccion = "SINFINCAS" Then Return ObtieneSqlFincas("false")
        ' With sums, SqlFincas leaves out the crop comparisons, so the entity filter adds them
        ' back as totals. This shows every finca in the chosen place and with the chosen words,
        ' belonging to entities whose totals pass.
        If d.FiltrarPorSumatorios Then Return ObtieneSqlFincas(SqlFincas(d) & " and fincas.CodigoEntidad in (" & SqlEntidadesFincas(d) & ")")
        Return ObtieneSqlFincas(SqlFincas(d))
    End Function

    ''' <summary>Códigos de las entidades con fincas que cumplen; con sumatorio, los cultivos se comparan con la suma de sus fincas.</summary>
    Private Shared Function SqlEntidadesFincas(ByVal d As Fincas) As String
        ' Example: an entity has two fincas of 6 and 5 hectares, and the condition is Total > 10.
        ' Without sums neither finca passes. With sums the group totals 11, and the entity is
        ' included.
        If Not d.FiltrarPorSumatorios Then Return "select fincas.CodigoEntidad from fincas where " & SqlFincas(d)
        Return "select fincas.CodigoEntidad from fincas where " & SqlFincas(d) & " group by fincas.CodigoEntidad having " & SqlCultivos(d, True)
    End Function

    ''' <summary>Condición sobre cada finca: lugar, palabras del nombre y, sin sumatorio, los cultivos.</summary>
    Private Shared Function SqlFincas(ByVal d As Fincas) As String
        Dim w = SqlLugar(d, "fincas.CodigoMunicipio")
        ' Every word must appear somewhere in the name, since the conditions are joined with AND.
        ' An empty PalabrasFinca adds nothing. Each word is escaped because it is placed inside a
        ' quoted literal.
        For Each Palabra In d.PalabrasFinca.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            w &= " and fincas.NombreFinca like '%" & MySqlHelper.EscapeString(Palabra) & "%'"
        Next
        ' Without sums, each finca must meet every checked crop condition on its own.
        If Not d.FiltrarPorSumatorios Then w &= " and " & SqlCultivos(d, False)
        Return w
    End Function

    Private Shared Function SqlCultivos(ByVal d As Fincas, ByVal Suma As Boolean) As String
        ' Starts from "true", so when no crop is checked the result is just "true" (and "having
        ' true" when summing).
        Dim w = "true"
        For i = 0 To Cultivos.GetUpperBound(0)
            If Not Campo(d, Cultivos(i, 0)) Then Continue For
            Dim Op As String = Campo(d, "Op" & Cultivos(i, 0))
            ' Only these four operators are accepted, because the operator is concatenated
            ' straight into the SQL.
            If Array.IndexOf({">", "<", "=", "<>"}, Op) < 0 Then Throw New Exception("Operador no válido: " & Op)
            Dim Columna = "fincas." & Cultivos(i, 4)
            ' InvariantCulture writes a decimal point whatever the UI culture is. Example: 10,5
            ' typed on a Spanish system gives "fincas.HasExtensivoRegadio>10.5", or
            ' "sum(fincas.HasExtensivoRegadio)>10.5" when summing.
            w &= " and " & If(Suma, "sum(" & Columna & ")", Columna) & Op & CDbl(Campo(d, "Has" & Cultivos(i, 0))).ToString(CultureInfo.InvariantCulture)
        Next
        Return w
    End Function

#End Region

#Region "FORMA RECEPCION"

    Public Sub Apertura_FORMARECEPCION(ByVal frm As frmVDDValoresBusqueda)
        Muestra(frm, New ucFormaRecepcion)
    End Sub

    Public Sub Aceptar_FORMARECEPCION(ByVal frm As frmVDDValoresBusqueda, ByRef Mensaje As String)
        Dim uc As ucFormaRecepcion = frm.Controls("UC")
        Dim d As New FormasRecepcion With {.Email = uc.cbEmail.Checked, .CorreoOrdinario = uc.cbCorreoOrdinario.Checked, .SMS = uc.cbSMS.Checked}
        Dim Formas As New List(Of String)
        If d.Email Then Formas.Add("email")
        If d.CorreoOrdinario Then Formas.Add("correo ordinario")
        If d.SMS Then Formas.Add("SMS")
        ' All three boxes empty would filter nothing, so at least one is required.
        If Formas.Count = 0 Then Mensaje = "Debe marcar alguna forma de recepción" : Return
        Guarda(frm, d, "Recibe por " & String.Join(" y ", Formas))
    End Sub

    Public Function MYSQL_FORMARECEPCION(ByVal Linea As DataRow) As String
        Dim d As FormasRecepcion = Lee(Of FormasRecepcion)(Linea)
        ' Each checked form adds its own AND, so an entity must accept every form marked. Example:
        ' Email and SMS give "true and entidades.ComPorEmail=1 and entidades.ComPorSMS=1".
        Return ObtieneSqlEntidadesInicial("true" & If(d.Email, " and entidades.ComPorEmail=1", "") &
            If(d.CorreoOrdinario, " and entidades.ComPorCorreoOrdinario=1", "") & If(d.SMS, " and entidades.ComPorSMS=1", ""))
    End Function

#End Region

#Region "ORGANOS DIRECTIVOS"

    Public Sub Apertura_ORGANOSDIRECTIVOS(ByVal frm As frmVDDValoresBusqueda)
        Dim uc As New ucORGANOSDIRECTIVOS
        ' Lista puts the Seleccionar column first, so idorgano is column 1 and Descripcion is
        ' column 2.
        uc.dtOrganos = Lista(frm, "select idorgano, Descripcion from organosdirectivos order by Descripcion")
        uc.tsrejOrganos.SetDataBinding(uc.dtOrganos, "", True)
        Muestra(frm, uc)
    End Sub

    Public Sub Aceptar_ORGANOSDIRECTIVOS(ByVal frm As frmVDDValoresBusqueda, ByRef Mensaje As String)
        Dim uc As ucORGANOSDIRECTIVOS = frm.Controls("UC")
        Dim d As New OrganosDirectivos
        uc.tsrejOrganos.UpdateData()
        ' Uses a DataTable filter expression on the Boolean column Lista added.
        Dim Filas = uc.dtOrganos.Select("Seleccionar=True")
        If Filas.Length = 0 Then Mensaje = "Debe seleccionar algún órgano directivo" : Return
        ' The place is read only after at least one organ has been chosen. If Seleccion is left
        ' empty, the condition covers all places.
        Mensaje = LeeLugar(uc, d)
        If Mensaje <> "" Then Return
        ' Column 1 is idorgano because column 0 is Seleccionar.
        d.idOrganos = String.Join(",", Filas.Select(Function(f) f(1).ToString))
        d.NombreOrganos = String.Join(", ", Filas.Select(Function(f) f("Descripcion").ToString))
        Guarda(frm, d, d.NombreOrganos & If(d.Seleccion = "", "", " en " & TextoLugar(d)))
    End Sub

    Public Function MYSQL_ORGANOSDIRECTIVOS(ByVal Linea As DataRow) As String
        Dim d As OrganosDirectivos = Lee(Of OrganosDirectivos)(Linea)
        ' Each stored id goes through CInt, so only integers reach the IN list. The place applies
        ' to the municipio recorded in miembrosorganos. Example: "1,4" with no place gives
        ' "idorgano in (1,4) and true".
        Return ObtieneSqlEntidadesInicial("entidades.CodigoEntidad in (select miembrosorganos.CodigoEntidad from miembrosorganos where miembrosorganos.idorgano in (" &
            String.Join(",", d.idOrganos.Split(","c).Select(Function(s) CInt(s))) & ") and " & SqlLugar(d, "miembrosorganos.CodigoMunicipio") & ")")
    End Function

#End Region

#Region "TIPOS INFORMACION y MIEMBROS DE (ucSELECCION)"

    Public Sub Apertura_TIPOSINFORMACION(ByVal frm As frmVDDValoresBusqueda)
        ' Lists the enumerations of group TIPIAR. idenumeracion ends up in column 1, as
        ' Seleccionados expects.
        Seleccion(frm, "select idenumeracion, Descripcion from enumeraciones where Grupo='TIPIAR' order by Descripcion", "Seleccione tipos de información")
    End Sub

    Public Sub Aceptar_TIPOSINFORMACION(ByVal frm As frmVDDValoresBusqueda, ByRef Mensaje As String)
        Dim d As New TiposInformacion
        ' Seleccionados fills both fields of d, or sets Mensaje and returns False when nothing is
        ' marked.
        If Not Seleccionados(frm, d.idTiposInformaciones, d.DescripcionTiposInformaciones, Mensaje) Then Return
        Guarda(frm, d, d.DescripcionTiposInformaciones)
    End Sub

    Public Function MYSQL_TIPOSINFORMACION(ByVal Linea As DataRow) As String
        Dim d As TiposInformacion = Lee(Of TiposInformacion)(Linea)
        ' As with organs, each id is converted with CInt before it is joined into the IN list.
        Return ObtieneSqlEntidadesInicial("entidades.CodigoEntidad in (select informacionarecibir.CodigoEntidad from informacionarecibir where informacionarecibir.idTipoInformacion in (" &
            String.Join(",", d.idTiposInformaciones.Split(","c).Select(Function(s) CInt(s))) & "))")
    End Function

    Public Sub Apertura_MIEMBROSDE(ByVal frm As frmVDDValoresBusqueda)
        ' Only entities that are parents in entidadesrelacionadas are offered, each once.
        ' RazonSocial is aliased Descripcion so Seleccionados can read it by name.
        Seleccion(frm, "select distinct entidades.CodigoEntidad, entidades.RazonSocial as Descripcion from entidadesrelacionadas " &
            "inner join entidades on entidades.CodigoEntidad=entidadesrelacionadas.CodigoEntidadPadre order by entidades.RazonSocial", "Seleccione las entidades de las que son miembros")
    End Sub

    Public Sub Aceptar_MIEMBROSDE(ByVal frm As frmVDDValoresBusqueda, ByRef Mensaje As String)
        Dim d As New Miembrosde
        If Not Seleccionados(frm, d.CodigoEntidadesPadre, d.RazonSocialEntidadesPadre, Mensaje) Then Return
        Guarda(frm, d, "Miembros de " & d.RazonSocialEntidadesPadre)
    End Sub

    Public Function MYSQL_MIEMBROSDE(ByVal Linea As DataRow) As String
        Dim d As Miembrosde = Lee(Of Miembrosde)(Linea)
        ' Entity codes are strings, so each one is escaped and quoted. Example: "A1,B2" becomes
        ' 'A1','B2', and the result is the child entities of those parents.
        Return ObtieneSqlEntidadesInicial("entidades.CodigoEntidad in (select entidadesrelacionadas.CodigoEntidadHija from entidadesrelacionadas where entidadesrelacionadas.CodigoEntidadPadre in (" &
            String.Join(",", d.CodigoEntidadesPadre.Split(","c).Select(Function(s) "'" & MySqlHelper.EscapeString(s) & "'")) & "))")
    End Function

    ''' <summary>
    ''' Shared by TIPOSINFORMACION and MIEMBROSDE. The same grid, tsrejTiposInformacion, shows
    ''' whichever list is passed and gets the given caption.
    ''' </summary>
    Private Shared Sub Seleccion(ByVal frm As frmVDDValoresBusqueda, ByVal Sql As String, ByVal Titulo As String)
        Dim uc As New ucSELECCION
        uc.dt = Lista(frm, Sql)
        uc.tsrejTiposInformacion.Caption = Titulo
        uc.tsrejTiposInformacion.SetDataBinding(uc.dt, "", True)
        Muestra(frm, uc)
    End Sub

    ''' <summary>Los códigos (separados por comas) y descripciones de las filas marcadas en ucSELECCION.</summary>
    Private Shared Function Seleccionados(ByVal frm As frmVDDValoresBusqueda, ByRef Codigos As String, ByRef Descripciones As String, ByRef Mensaje As String) As Boolean
        Dim uc As ucSELECCION = frm.Controls("UC")
        uc.tsrejTiposInformacion.UpdateData()
        Dim Filas = uc.dt.Select("Seleccionar=True")
        If Filas.Length = 0 Then Mensaje = "Debe seleccionar alguna fila" : Return False
        ' Column 1 holds the code because Lista puts Seleccionar at column 0.
        Codigos = String.Join(",", Filas.Select(Function(f) f(1).ToString))
        Descripciones = String.Join(", ", Filas.Select(Function(f) f("Descripcion").ToString))
        Return True
    End Function

#End Region

#Region "RECIBOS"

    Public Sub Apertura_RECIBOS(ByVal frm As frmVDDValoresBusqueda)
        Muestra(frm, New ucRecibos)
    End Sub

    ''' <summary>
    ''' Each section is read only when its box is checked. Unchecked sections keep their defaults,
    ''' and SqlRecibos ignores them because it tests the same Filtrar flags.
    ''' </summary>
    Public Sub Aceptar_RECIBOS(ByVal frm As frmVDDValoresBusqueda, ByRef Mensaje As String)
        Dim uc As ucRecibos = frm.Controls("UC")
        Dim d As New Recibos
        Dim Texto = "Recibos"
        d.FiltrarPorFechaEmision = uc.cbFiltrarFechaEmision.Checked
        If d.FiltrarPorFechaEmision Then
            ' Nulo turns the Date.MinValue that FechaDe returns for an empty box into Nothing, so
            ' an unset bound is stored as null.
            d.FechaEmisionInicial = Nulo(FechaDe(uc.FechaEmisionInicial)) : d.FechaEmisionFinal = Nulo(FechaDe(uc.FechaEmisionFinal))
            Texto &= " emitidos" & TextoRango(d.FechaEmisionInicial, d.FechaEmisionFinal)
        End If
        d.FiltrarPorFechaPago = uc.cbFiltrarFP.Checked
        If d.FiltrarPorFechaPago Then
            ' 0 means unpaid, 1 means paid on any date, and 2 means paid within the range. The
            ' same index selects the text here and the SQL in SqlRecibos.
            d.TipoFiltroFechaPago = If(uc.rbSinFP.Checked, 0, If(uc.rbCualquierFechaP.Checked, 1, 2))
            d.FechaPagoInicial = Nulo(FechaDe(uc.FechaPagoInicial)) : d.FechaPagoFinal = Nulo(FechaDe(uc.FechaPagoFinal))
            ' Example: option 2 with only an initial date adds ", pagados desde …". The dates are
            ' ignored for options 0 and 1.
            Texto &= {", sin pagar", ", pagados", ", pagados" & TextoRango(d.FechaPagoInicial, d.FechaPagoFinal)}(d.TipoFiltroFechaPago)
        End If
        d.FiltrarPorFechaAnulacion = uc.cbFiltrarFA.Checked
        If d.FiltrarPorFechaAnulacion Then
            d.TipoFiltroFechaAnulacion = If(uc.rbSinFA.Checked, 0, If(uc.rbCualquierFechaA.Checked, 1, 2))
            d.FechaAnulacionInicial = Nulo(FechaDe(uc.FechaAnulacionInicial)) : d.FechaAnulacionFinal = Nulo(FechaDe(uc.FechaAnulacionFinal))
            Texto &= {", sin anular", ", anulados", ", anulados" & TextoRango(d.FechaAnulacionInicial, d.FechaAnulacionFinal)}(d.TipoFiltroFechaAnulacion)
        End If
        d.FiltrarPorFechaUltimoMovimiento = uc.cbFiltrarUltimoMovimiento.Checked
        If d.FiltrarPorFechaUltimoMovimiento Then
            d.FiltrarPorUltimoMovimientoEconomico = uc.cbFiltrarMovimientoEconomico.Checked
            d.FechaUltimoMovimientoInicial = Nulo(FechaDe(uc.FechaUMInicial)) : d.FechaUltimoMovimientoFinal = Nulo(FechaDe(uc.FechaUMFinal))
            ' An empty drop-down gives id 0, which SqlRecibos and SqlMovimiento read as "any
            ' type".
            d.idTipoUltimoMovimiento = IdEnumeracion(frm, "MOVREC", uc.tsddTipoUMovimiento.Value.ToString)
            ' The subtype is looked up in the same MOVREC group as the type.
            d.idSubTipoUltimoMovimiento = IdEnumeracion(frm, "MOVREC", uc.tsddSubTipoUMovimiento.Value.ToString)
            Texto &= ", último movimiento" & If(d.FiltrarPorUltimoMovimientoEconomico, " económico", "") & TextoMovimiento(uc.tsddTipoUMovimiento, uc.tsddSubTipoUMovimiento) &
                TextoRango(d.FechaUltimoMovimientoInicial, d.FechaUltimoMovimientoFinal)
        End If
        d.FiltrarPorFechaAlgunMovimiento = uc.cbFiltarAlgunMovimiento.Checked
        If d.FiltrarPorFechaAlgunMovimiento Then
            d.FechaAlgunMovimientoInicial = Nulo(FechaDe(uc.FechaAMInicial)) : d.FechaAlgunMovimientoFinal = Nulo(FechaDe(uc.FechaAMFinal))
            d.idTipoAlgunMovimiento = IdEnumeracion(frm, "MOVREC", uc.tsddTipoAMovimiento.Value.ToString)
            d.idSubTipoAlgunMovimiento = IdEnumeracion(frm, "MOVREC", uc.tsddSubTipoAMovimiento.Value.ToString)
            Texto &= ", algún movimiento" & TextoMovimiento(uc.tsddTipoAMovimiento, uc.tsddSubTipoAMovimiento) & TextoRango(d.FechaAlgunMovimientoInicial, d.FechaAlgunMovimientoFinal)
        End If
        d.FiltrarPorFormaPago = uc.rbForpagSeleccionado.Checked
        If d.FiltrarPorFormaPago Then
            ' A payment method must be chosen once "selected" is ticked. Otherwise any method is
            ' accepted.
            If uc.FormaPago.Value.ToString = "" Then Mensaje = "Debe escoger la forma de pago" : Return
            d.idFormaPago = IdEnumeracion(frm, "FORPAG", uc.FormaPago.Value.ToString)
            Texto &= ", forma de pago " & uc.FormaPago.Value.ToString
        End If
        d.FiltrarPorImportes = uc.cbFiltrarImportes.Checked
        If d.FiltrarPorImportes Then
            ' Empty boxes count as 0. Equal bounds are allowed, and BETWEEN includes both ends.
            d.ImporteMinimo = CDbl(If(uc.ImporteMinimo.Value, 0)) : d.ImporteMaximo = CDbl(If(uc.ImporteMaximo.Value, 0))
            If d.ImporteMaximo < d.ImporteMinimo Then Mensaje = "El importe máximo no puede ser menor que el mínimo" : Return
            Texto &= ", importe entre " & d.ImporteMinimo.ToString("0.00") & " y " & d.ImporteMaximo.ToString("0.00")
        End If
        Guarda(frm, d, Texto)
    End Sub

    Public Function MYSQL_RECIBOS(ByVal Linea As DataRow) As String
        ' Returns the entities that have at least one receipt meeting every active filter.
        Return ObtieneSqlEntidadesInicial("entidades.CodigoEntidad in (select recibos.CodigoEntidad from recibos where " & SqlRecibos(Lee(Of Recibos)(Linea)) & ")")
    End Function

    ''' <summary>Los recibos que cumplen la condición.</summary>
    Public Function MYSQL_RECIBOS_RECIBOS(ByVal Linea As DataRow) As String
        Return ObtieneSqlRecibos(SqlRecibos(Lee(Of Recibos)(Linea)))
    End Function

    ''' <summary>Los movimientos de los recibos que cumplen la condición.</summary>
    Public Function MYSQL_RECIBOS_MOVIMIENTOSRECIBOS(ByVal Linea As DataRow) As String
        ' Selects every movement of each matching receipt, not only the movement that matched a
        ' movement filter.
        Return obtienesqlMovimientosRecibos("movimientosrecibos.CodigoRecibo in (select recibos.CodigoRecibo from recibos where " & SqlRecibos(Lee(Of Recibos)(Linea)) & ")")
    End Function

    Private Shared Function SqlRecibos(ByVal d As Recibos) As String
        ' Starts from "true" so each active filter can append " and …". With no filters, every
        ' receipt matches.
        Dim w = "true"
        If d.FiltrarPorFechaEmision Then w &= SqlRango("recibos.FechaEmision", d.FechaEmisionInicial, d.FechaEmisionFinal)
        ' The index is the same as in Aceptar_RECIBOS. Only option 2 adds the date range.
        If d.FiltrarPorFechaPago Then w &= {" and recibos.FechaPago is null", " and recibos.FechaPago is not null",
            " and recibos.FechaPago is not null" & SqlRango("recibos.FechaPago", d.FechaPagoInicial, d.FechaPagoFinal)}(d.TipoFiltroFechaPago)
        If d.FiltrarPorFechaAnulacion Then w &= {" and recibos.FechaAnulacion is null", " and recibos.FechaAnulacion is not null",
            " and recibos.FechaAnulacion is not null" & SqlRango("recibos.FechaAnulacion", d.FechaAnulacionInicial, d.FechaAnulacionFinal)}(d.TipoFiltroFechaAnulacion)
        If d.FiltrarPorFechaUltimoMovimiento Then
            ' The "economic" variant reads the last-economic-movement columns stored on recibos
            ' itself. The type and subtype ids are compared with idUltimoMovimientoEconomico and
            ' idUltimoEnumAsociadoEconomico.
            If d.FiltrarPorUltimoMovimientoEconomico Then
                w &= SqlRango("recibos.FechaUltimoMovimientoEconomico", d.FechaUltimoMovimientoInicial, d.FechaUltimoMovimientoFinal) &
                    If(d.idTipoUltimoMovimiento = 0, "", " and recibos.idUltimoMovimientoEconomico=" & d.idTipoUltimoMovimiento) &
                    If(d.idSubTipoUltimoMovimiento = 0, "", " and recibos.idUltimoEnumAsociadoEconomico=" & d.idSubTipoUltimoMovimiento)
            Else
                ' The last movement is the one with the highest idmovimiento for the receipt. Date
                ' and type are tested on that row only, so a receipt whose earlier movement
                ' matches but whose last one does not is left out.
                w &= " and exists (select * from movimientosrecibos as m where m.CodigoRecibo=recibos.CodigoRecibo and m.idmovimiento=" &
                    "(select max(m2.idmovimiento) from movimientosrecibos as m2 where m2.CodigoRecibo=recibos.CodigoRecibo)" &
                    SqlMovimiento(d.FechaUltimoMovimientoInicial, d.FechaUltimoMovimientoFinal, d.idTipoUltimoMovimiento, d.idSubTipoUltimoMovimiento) & ")"
            End If
        End If
        If d.FiltrarPorFechaAlgunMovimiento Then
            ' Here any one movement of the receipt meeting the date and type conditions is enough.
            w &= " and exists (select * from movimientosrecibos as m where m.CodigoRecibo=recibos.CodigoRecibo" &
                SqlMovimiento(d.FechaAlgunMovimientoInicial, d.FechaAlgunMovimientoFinal, d.idTipoAlgunMovimiento, d.idSubTipoAlgunMovimiento) & ")"
        End If
        If d.FiltrarPorFormaPago Then w &= " and recibos.idFormaPago=" & d.idFormaPago
        ' InvariantCulture keeps the decimal point, for example "between 10.5 and 20".
        If d.FiltrarPorImportes Then w &= " and recibos.Importe between " & d.ImporteMinimo.ToString(CultureInfo.InvariantCulture) & " and " & d.ImporteMaximo.ToString(CultureInfo.InvariantCulture)
        Return w
    End Function

    Private Shared Function SqlMovimiento(ByVal Inicial As Date?, ByVal Final As Date?, ByVal idTipo As Integer, ByVal idSubTipo As Integer) As String
        ' The conditions refer to alias m, so callers must alias movimientosrecibos as m. A zero
        ' id adds no condition.
        Return SqlRango("m.FechaMovimiento", Inicial, Final) & If(idTipo = 0, "", " and m.idTipoMovimiento=" & idTipo) & If(idSubTipo = 0, "", " and m.idenumasociado=" & idSubTipo)
    End Function

    Private Shared Function TextoMovimiento(ByVal Tipo As cablin.tsDropDown, ByVal SubTipo As cablin.tsDropDown) As String
        ' Example: type "X" and subtype "Y" give " X (Y)". An empty part is left out.
        Return If(Tipo.Value.ToString = "", "", " " & Tipo.Value.ToString) & If(SubTipo.Value.ToString = "", "", " (" & SubTipo.Value.ToString & ")")
    End Function

#End Region

#Region "Comunes"

    ''' <summary>Pone el panel (con nombre UC, el que frmVDDValoresBusqueda retira al abrirse) y ajusta la ventana a él.</summary>
    Private Shared Sub Muestra(ByVal frm As frmVDDValoresBusqueda, ByVal uc As UserControl)
        ' "UC" is the name every Aceptar_ method looks up, so a panel with any other name would
        ' not be found.
        uc.Name = "UC"
        uc.Location = New Point(0, 0)
        frm.Controls.Add(uc)
        ' The window is at least 160 wide and 35 taller than the panel.
        frm.ClientSize = New Size(Math.Max(uc.Width, 160), uc.Height + 35)
    End Sub

    ''' <summary>Escribe en la línea de parámetros el objeto serializado y el texto que lo describe.</summary>
    Private Shared Sub Guarda(ByVal frm As frmVDDValoresBusqueda, ByVal Datos As Object, ByVal Texto As String)
        Dim sw As New StringWriter
        ' Serializes with the runtime type of Datos. Each MYSQL_ method must call Lee with that
        ' same class, because the XML records that type.
        Call New XmlSerializer(Datos.GetType).Serialize(sw, Datos)
        ' The owner control's form must be frmSelecEntidades. The XML and the text go into the
        ' current row of TsrejParametros, which is the line being edited.
        Dim fse As frmSelecEntidades = frm.OwnerControl.FindForm
        fse.TsrejParametros.Columns("xmlObjeto").Value = sw.ToString
        fse.TsrejParametros.Columns("Valor").Value = Texto
        ' The text is also shown in the control that opened the value window.
        frm.OwnerControl.Value = Texto
    End Sub

    Private Shared Function Lee(Of T)(ByVal Linea As DataRow) As T
        ' An empty xmlObjeto raises an error that names the condition, instead of failing inside
        ' the deserializer.
        If Linea("xmlObjeto").ToString = "" Then Throw New Exception("Falta el valor de la condición " & Linea("Condicion").ToString)
        Return CType(New XmlSerializer(GetType(T)).Deserialize(New StringReader(Linea("xmlObjeto").ToString)), T)
    End Function

    Private Shared Function Conexion(ByVal frm As frmVDDValoresBusqueda) As MySqlConnection
        ' Always uses the first database configured in frmSelecEntidades.
        Dim b = CType(frm.OwnerControl.FindForm, frmSelecEntidades).dcn.BasesDatos(0)
        ' Returns a new, unopened connection. The caller disposes it, and callers that query
        ' directly open it themselves.
        Return New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(b.Servidor, b.DataBase, b.Usuario, b.Password, b.Puerto, 60))
    End Function

    ''' <summary>Filas para marcar: Seleccionar, el código y Descripcion.</summary>
    Private Shared Function Lista(ByVal frm As frmVDDValoresBusqueda, ByVal Sql As String) As DataTable
        Dim dt As New DataTable
        ' Seleccionar is added before Fill so it becomes column 0, with the query's columns after
        ' it (code at 1, Descripcion at 2). DefaultValue False makes loaded rows start unmarked.
        dt.Columns.Add("Seleccionar", GetType(Boolean)).DefaultValue = False
        Using cn = Conexion(frm)
            ' The data adapter opens and closes the connection itself.
            Call New MySqlDataAdapter(Sql, cn).Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>idenumeracion de la descripción en el grupo; 0 si la descripción está vacía.</summary>
    Private Shared Function IdEnumeracion(ByVal frm As frmVDDValoresBusqueda, ByVal Grupo As String, ByVal Descripcion As String) As Integer
        ' An empty description means "no filter", returns 0 without querying, and callers skip a
        ' condition with id 0.
        If Descripcion = "" Then Return 0
        Using cn = Conexion(frm)
            cn.Open()
            Dim dr = tsl5.bbdd.ObtienePrimeraFilaMysql(cn, "select idenumeracion from enumeraciones where Grupo=? and Descripcion=?", New Object() {Grupo, Descripcion})
            ' A description that is not in the group throws, rather than returning 0 and silently
            ' dropping the filter.
            If dr Is Nothing Then Throw New Exception("No existe " & Descripcion)
            Return CInt(dr("idenumeracion"))
        End Using
    End Function

    Private Shared Function Ctl(ByVal uc As UserControl, ByVal Nombre As String) As Object
        ' Searches nested controls too. Index 0 throws if no control has that name.
        Return uc.Controls.Find(Nombre, True)(0)
    End Function

    Private Shared Function Campo(ByVal d As Object, ByVal Nombre As String) As Object
        ' GetField finds public fields only, so the DatosBusqueda classes must declare these
        ' members as fields. A missing name gives Nothing and then a NullReferenceException.
        Return d.GetType.GetField(Nombre).GetValue(d)
    End Function

    Private Shared Sub Campo(ByVal d As Object, ByVal Nombre As String, ByVal Valor As Object)
        ' This overload is the setter, told apart from the getter by its extra Valor argument.
        d.GetType.GetField(Nombre).SetValue(d, Valor)
    End Sub

    ''' <summary>
    ''' Lee el lugar de los paneles ucDOMICILIOS, ucFINCAS y ucORGANOSDIRECTIVOS en los campos del mismo
    ''' nombre de Domicilios, Fincas y OrganosDirectivos. Seleccion queda vacía con "Cualquier municipio".
    ''' </summary>
    Private Shared Function LeeLugar(ByVal uc As UserControl, ByVal d As Object) As String
        ' Levels are tried in this order, and any checked radio button fills its level. When none
        ' is checked, Seleccion keeps its default. Example: rbComarca checked with code "C" gives
        ' Seleccion "COMARCA", CodigoComarca "C" and OpComarca "=".
        For Each Nivel In {"Municipio", "Comarca", "Provincia"}
            If Not Ctl(uc, "rb" & Nivel).Checked Then Continue For
            Dim Codigo As String = Ctl(uc, "tsdd" & Nivel).Value.ToString
            If Codigo = "" Then Return "Debe escoger " & Nivel.ToLower
            Campo(d, "Seleccion", Nivel.ToUpper)
            Campo(d, "Codigo" & Nivel, Codigo)
            ' Anything other than "<>" in the operator box becomes "=".
            Campo(d, "Op" & Nivel, If(Ctl(uc, "cb" & Nivel).Text = "<>", "<>", "="))
            Campo(d, "Nombre" & Nivel, Ctl(uc, "tb" & Nivel).Text)
        Next
        Return ""
    End Function

    Private Shared Function TextoLugar(ByVal d As Object) As String
        If Campo(d, "Seleccion") = "" Then Return ""
        ' ProperCase turns "COMARCA" into "Comarca" to build the field names. Example: OpComarca
        ' "<>", an empty NombreComarca and CodigoComarca "C" give "comarca distinto de C".
        Dim Nivel = StrConv(Campo(d, "Seleccion"), VbStrConv.ProperCase)
        Dim Nombre As String = Campo(d, "Nombre" & Nivel)
        Return Nivel.ToLower & If(Campo(d, "Op" & Nivel) = "<>", " distinto de ", " ") & If(Nombre = "", Campo(d, "Codigo" & Nivel), Nombre)
    End Function

    ''' <summary>Condición sobre la columna con el código de municipio según el lugar elegido.</summary>
    Private Shared Function SqlLugar(ByVal d As Object, ByVal ColumnaMunicipio As String) As String
        Dim Seleccion As String = Campo(d, "Seleccion")
        ' Returning "true" lets callers always join the result with " and ".
        If Seleccion = "" Or Seleccion = "SINFINCAS" Then Return "true"
        Dim Nivel = StrConv(Seleccion, VbStrConv.ProperCase)
        Dim Distinto = Campo(d, "Op" & Nivel) = "<>"
        Dim Codigo = "'" & MySqlHelper.EscapeString(Campo(d, "Codigo" & Nivel)) & "'"
        ' A municipio is compared directly. A comarca or provincia goes through municipios: for
        ' example, provincia "=" 'P' gives "col in (select CodigoMunicipio from municipios where
        ' CodigoProvincia='P')".
        If Seleccion = "MUNICIPIO" Then Return ColumnaMunicipio & If(Distinto, "<>", "=") & Codigo
        Return ColumnaMunicipio & If(Distinto, " not in", " in") & " (select CodigoMunicipio from municipios where Codigo" & Nivel & "=" & Codigo & ")"
    End Function

    Private Shared Function FechaDe(ByVal Fecha As C1.Win.C1Input.C1DateEdit) As Date
        ' An empty or DBNull value becomes Date.MinValue, which later steps treat as "no bound".
        ' Otherwise the time part is dropped.
        Return If(Fecha.Value Is Nothing OrElse IsDBNull(Fecha.Value), Date.MinValue, CDate(Fecha.Value).Date)
    End Function

    Private Shared Function Nulo(ByVal Fecha As Date) As Date?
        ' Turns the Date.MinValue used for "no date" into a null Date?.
        Return If(Fecha = Date.MinValue, CType(Nothing, Date?), Fecha)
    End Function

    Private Shared Function SqlRango(ByVal Columna As String, ByVal Inicial As Date?, ByVal Final As Date?) As String
        ' Accepts both conventions: Date.MinValue, passed from the plain Date fields of Bajas and
        ' Fechas, and Nothing, from the Date? fields of Recibos. Both mean an open bound.
        If Inicial = Date.MinValue Then Inicial = Nothing
        If Final = Date.MinValue Then Final = Nothing
        ' DATE() drops the time part, so both bounds include their whole day. Example: only a
        ' final date gives " and DATE(col)<='…'".
        Return If(Inicial.HasValue, " and DATE(" & Columna & ")>='" & tsl5.bbdd.FechaMySQL(Inicial.Value) & "'", "") &
            If(Final.HasValue, " and DATE(" & Columna & ")<='" & tsl5.bbdd.FechaMySQL(Final.Value) & "'", "")
    End Function

    Private Shared Function TextoRango(ByVal Inicial As Date?, ByVal Final As Date?) As String
        ' Applies the same Date.MinValue rule as SqlRango, so the text and the query always agree
        ' on which bounds exist.
        If Inicial = Date.MinValue Then Inicial = Nothing
        If Final = Date.MinValue Then Final = Nothing
        Return If(Inicial.HasValue, " desde " & Inicial.Value.ToString("dd/MM/yyyy"), "") & If(Final.HasValue, " hasta " & Final.Value.ToString("dd/MM/yyyy"), "")
    End Function

#End Region

End Class
