' A drop-down picker for a cell in the owning permissions form's authorization grid lists either
' users or user groups, depending on that row's Tipo column. When it opens, it finds the owning
' form, reads the type and binds the matching list to TDRejilla. Return or a double-click then
' looks up the chosen code and writes the id and name back into the owning row before closing.
' Open must run first, because it sets fPermisos, which RetornaValor depends on.
Imports System.Data
Imports System.Data.SqlClient
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1TrueDBGrid.C1BaseColEditor
Imports System.Windows.Forms
Imports cablin
Imports tsl5.bbdd
Imports IBD = tsl5.bbdd

Public Class frmVDDAutorizaciones
    Inherits C1.Win.C1Input.DropDownForm
    Private clven As clVentana
    Public clcab As clCabLin
    ''' <summary>
    ''' Assigned only in the Open handler; RetornaValor reads it without checking, so it relies on
    ''' Open having run.
    ''' </summary>
    Private fPermisos As frmPermisos

#Region " KeyPress "
    Private Sub frmVDDAutorizaciones_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Only Return acts; Back, Escape and Tab match a case but do nothing.
        Select Case e.KeyChar
            Case ChrW(Keys.Back)
            Case ChrW(Keys.Escape)
            Case ChrW(Keys.Return)
                RetornaValor()
            Case ChrW(Keys.Tab)
        End Select
    End Sub
#End Region

#Region "Evento DropDown"
    Private Sub frmVDDAutorizaciones_Open(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Open
        Try
            fPermisos = OwnerControl.FindForm()
            ' The type is upper-cased so any casing matches; a type other than USUARIO or GRUPO
            ' leaves the grid unbound and raises no error.
            Dim Tipo As String = fPermisos.TsrejAutorizaciones.Columns("Tipo").Value.ToString.ToUpper
            If Tipo = "" Then Throw New Exception("Antes debe escoger un tipo de autorización")

            Select Case Tipo
                Case "USUARIO"
                    Dim dtUsuarios As New DataTable
                    dtUsuarios = ObtieneTablaMysql(fPermisos.clCab.bdConexion, "SELECT usuarios.Usuario as codigo, usuarios.Nombre FROM usuarios order by Nombre", Nothing)
                    Dim dv As DataView = New DataView(dtUsuarios)
                    Me.TDRejilla.SetDataBinding(dv, "", True)

                Case "GRUPO"
                    Dim dtGrupos As New DataTable
                    dtGrupos = ObtieneTablaMysql(fPermisos.clCab.bdConexion, "SELECT idGrupo as codigo, gruposusuarios.Descripcion as Nombre FROM gruposusuarios order by gruposusuarios.Descripcion", Nothing)
                    Dim dv As DataView = New DataView(dtGrupos)
                    Me.TDRejilla.SetDataBinding(dv, "", True)
            End Select
        Catch ex As Exception
            ' Any failure, including a missing type, shows the message and closes the drop-down.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atención")
            CloseDropDown()
        End Try
    End Sub
    Sub RetornaValor()
        Try
            Dim Tipo As String = fPermisos.TsrejAutorizaciones.Columns("Tipo").Value.ToString.ToUpper
            If Tipo = "" Then Throw New Exception("Antes debe escoger un tipo de autorización")

            Select Case Tipo
                Case "USUARIO"
                    ' For users the grid's codigo is the Usuario login, so the row is fetched to
                    ' obtain idusuarios for the write-back.
                    Dim dr As DataRow = ObtienePrimeraFilaMysql(fPermisos.clCab.bdConexion, _
                                        "select * from usuarios where usuario=?", _
                                        TDRejilla.Columns("codigo").Text)
                    fPermisos.TsrejAutorizaciones.Columns("idUsuarioOGrupo").Text = dr("idusuarios")
                    fPermisos.TsrejAutorizaciones.Columns("Nombre").Text = dr("Nombre")
                Case "GRUPO"
                    Dim dr As DataRow = ObtienePrimeraFilaMysql(fPermisos.clCab.bdConexion, _
                                        "select * from gruposusuarios where idGrupo=?", _
                                        TDRejilla.Columns("codigo").Text)

                    ' For groups codigo is already idGrupo, so it is copied directly; the fetched
                    ' row supplies only Descripcion.
                    fPermisos.TsrejAutorizaciones.Columns("idUsuarioOGrupo").Text = TDRejilla.Columns("codigo").Text
                    fPermisos.TsrejAutorizaciones.Columns("Nombre").Text = dr("Descripcion")
            End Select
            ' Reached only when the write-back succeeds; on error the drop-down stays open after
            ' the message.
            CloseDropDown()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atención")
        End Try
    End Sub
    Private Sub TDRejilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TDRejilla.DoubleClick
        RetornaValor()
    End Sub
#End Region

End Class
