Imports MySql.Data.MySqlClient

Partial Public Class frmSocios
    Inherits cablin.tsFormulario

    ''' <summary>
    ''' Runs before a header field takes the value typed in it; Cancelar refuses the value and the field
    ''' gets its previous one back. The name and the identity document are unique among the entities (a
    ''' repeated one would fail the save after its history rows were written).
    ''' </summary>
    Private Sub clCab_AntesValidarControl(ByVal Sender As Object, ByRef Cancelar As Boolean) Handles clCab.AntesValidarControl
        Dim Campo As String = cablin.clFuncionesGenericas.Ttag(Sender.tag, "NBD")
        Dim Valor As String = Sender.text.ToString.Trim.ToUpper
        Select Case Campo.ToUpper
            Case "RAZONSOCIAL", "DOCUMENTOIDENTIDAD"
                If Valor = "" Then Exit Sub
                Dim cmd As New MySqlCommand("select concat(RazonSocial, ' (', CodigoEntidad, ')') from entidades where " & Campo & "=@Valor and CodigoEntidad<>@Codigo", bdTaltatecSocios)
                cmd.Parameters.AddWithValue("@Valor", Valor)
                cmd.Parameters.AddWithValue("@Codigo", clCab.drCabeceraActual("CodigoEntidad").ToString)
                Dim Otra As Object = cmd.ExecuteScalar
                If Otra IsNot Nothing Then
                    Cancelar = True
                    MsgBox("Ya existe la entidad " & Otra.ToString & " con ese valor.", MsgBoxStyle.Critical, "Atención")
                    Exit Sub
                End If
        End Select
    End Sub

End Class
